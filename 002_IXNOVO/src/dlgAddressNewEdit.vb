' A modal dialog that creates, edits or views one address record held in AddressEdited for a given
' vessel. The constructor stores the record, vessel and mode, and Load scales fonts for DPI, fills
' the fields with procGetAddressData and sets read-only states with procSetUpButtons. Address
' groups are written to the record as soon as the group drop-down closes, and the address number
' is recomputed at that point. The text fields go back to the record only in cbtOK_Click, after
' funValidateControls passes, and then UpdateNew or UpdateEdit stores it. flagCanClose links OK
' and Cancel to FormClosing, which picks between showing the update splash and reloading the
' stored row.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class dlgAddressNewEdit

    ''' <summary>
    ''' Stays True from the constructor until Load has filled the fields, so cmbAddressGroup_CloseUp
    ''' ignores events while the dialog is being populated.
    ''' </summary>
    Friend flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True by cbtOK only after a successful store, and read by FormClosing to choose between
    ''' the splash and the reload path. FormClosed overwrites it with the result of ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Holds "New", "Edit" or "View". Any other value leaves every field editable and the number
    ''' button untouched.
    ''' </summary>
    Public flagOpenMode As String
    Private Vessel As clsVessel
    ''' <summary>
    ''' Holds "AddressesManager" when the owner is an frmAddressesManager that must be refreshed
    ''' after a save. An empty string skips the refresh.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Public and never set within this class. While it stays False, OK keeps the VOYAddressNumber
    ''' already on AddressEdited instead of reading it from txtlblNumber.
    ''' </summary>
    Public flagAddressNumberChanged As Boolean = False


    ' Address Object
    Private AddressEdited As clsMAAddress


    ''' <summary>
    ''' Only stores references here. The fields are filled later in Load, once the controls exist
    ''' and flagLoadingData is still True.
    ''' </summary>
    Public Sub New(ByRef relAddressEdited As clsMAAddress, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        Vessel = relVessel
        AddressEdited = relAddressEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

    End Sub

    Private Sub dlgAddressNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Graphics object is only used to read the screen DPI and is disposed once scaling is
        ' done.
        Dim g As Graphics = Me.CreateGraphics()

        ' At 96 DPI, designer sizes are kept and only the number label is made bold. At any other
        ' DPI, each font is scaled by 100/DpiX.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            txtlblNumber.Font = New Drawing.Font(txtlblNumber.Font.FontFamily, txtlblNumber.Font.Size, FontStyle.Bold)
        Else
            ' For example, at 120 DPI a 9 pt font becomes 9*100/120 = 7.5 pt. The form font is
            ' scaled first, and each listed control is then scaled from its own current size.
            Font = New Font(Font.FontFamily, Font.Size * 100 / g.DpiX)

            lblHeader.Font = New Drawing.Font(lblHeader.Font.FontFamily, (CSng(lblHeader.Font.Size * 100 / g.DpiX)), FontStyle.Bold)

            cbtOK.Font = New Drawing.Font(cbtOK.Font.FontFamily, (CSng(cbtOK.Font.Size * 100 / g.DpiX)))
            cbtCancel.Font = New Drawing.Font(cbtCancel.Font.FontFamily, (CSng(cbtCancel.Font.Size * 100 / g.DpiX)))
            cbtChangeNumber.Font = New Drawing.Font(cbtChangeNumber.Font.FontFamily, (CSng(cbtChangeNumber.Font.Size * 100 / g.DpiX)))

            txtlblNumber.Font = New Drawing.Font(txtlblNumber.Font.FontFamily, (CSng(txtlblNumber.Font.Size * 100 / g.DpiX)), FontStyle.Bold)
            txtCRMNumber.Font = New Drawing.Font(txtCRMNumber.Font.FontFamily, (CSng(txtCRMNumber.Font.Size * 100 / g.DpiX)))
            txtVATNumber.Font = New Drawing.Font(txtVATNumber.Font.FontFamily, (CSng(txtVATNumber.Font.Size * 100 / g.DpiX)))
            txtTitle.Font = New Drawing.Font(txtTitle.Font.FontFamily, (CSng(txtTitle.Font.Size * 100 / g.DpiX)))
            cmbAddressGroup.Font = New Drawing.Font(cmbAddressGroup.Font.FontFamily, (CSng(cmbAddressGroup.Font.Size * 100 / g.DpiX)))
            txtCountry.Font = New Drawing.Font(txtCountry.Font.FontFamily, (CSng(txtCountry.Font.Size * 100 / g.DpiX)))
            txtAddressLine.Font = New Drawing.Font(txtAddressLine.Font.FontFamily, (CSng(txtAddressLine.Font.Size * 100 / g.DpiX)))
            txtContactPerson.Font = New Drawing.Font(txtContactPerson.Font.FontFamily, (CSng(txtContactPerson.Font.Size * 100 / g.DpiX)))
            txtPhone.Font = New Drawing.Font(txtPhone.Font.FontFamily, (CSng(txtPhone.Font.Size * 100 / g.DpiX)))
            txtMobile.Font = New Drawing.Font(txtMobile.Font.FontFamily, (CSng(txtMobile.Font.Size * 100 / g.DpiX)))
            txtFax.Font = New Drawing.Font(txtFax.Font.FontFamily, (CSng(txtFax.Font.Size * 100 / g.DpiX)))
            txtEmail.Font = New Drawing.Font(txtEmail.Font.FontFamily, (CSng(txtEmail.Font.Size * 100 / g.DpiX)))

            LabelControl1.Font = New Drawing.Font(LabelControl1.Font.FontFamily, (CSng(LabelControl1.Font.Size * 100 / g.DpiX)))
            LabelControl2.Font = New Drawing.Font(LabelControl2.Font.FontFamily, (CSng(LabelControl2.Font.Size * 100 / g.DpiX)))
            LabelControl3.Font = New Drawing.Font(LabelControl3.Font.FontFamily, (CSng(LabelControl3.Font.Size * 100 / g.DpiX)))
            LabelControl4.Font = New Drawing.Font(LabelControl4.Font.FontFamily, (CSng(LabelControl4.Font.Size * 100 / g.DpiX)))
            LabelControl5.Font = New Drawing.Font(LabelControl5.Font.FontFamily, (CSng(LabelControl5.Font.Size * 100 / g.DpiX)))
            LabelControl6.Font = New Drawing.Font(LabelControl6.Font.FontFamily, (CSng(LabelControl6.Font.Size * 100 / g.DpiX)))
            LabelControl7.Font = New Drawing.Font(LabelControl7.Font.FontFamily, (CSng(LabelControl7.Font.Size * 100 / g.DpiX)))
            LabelControl8.Font = New Drawing.Font(LabelControl8.Font.FontFamily, (CSng(LabelControl8.Font.Size * 100 / g.DpiX)))
            LabelControl9.Font = New Drawing.Font(LabelControl9.Font.FontFamily, (CSng(LabelControl9.Font.Size * 100 / g.DpiX)))
            LabelControl10.Font = New Drawing.Font(LabelControl10.Font.FontFamily, (CSng(LabelControl10.Font.Size * 100 / g.DpiX)))
            LabelControl11.Font = New Drawing.Font(LabelControl11.Font.FontFamily, (CSng(LabelControl11.Font.Size * 100 / g.DpiX)))
            LabelControl12.Font = New Drawing.Font(LabelControl12.Font.FontFamily, (CSng(LabelControl12.Font.Size * 100 / g.DpiX)))

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog


        End If

        g.Dispose()

        ' Paired with modCom.SaveFormSize in FormClosed.
        modCom.GetFormSize(Me, True)

        ' Fields must be filled before procSetUpButtons, because the caption it builds reads
        ' AddressTitle and the button state depends on the mode.
        procGetAddressData()
        procSetUpButtons()

        ' Only from here on do group changes in cmbAddressGroup reach AddressEdited.
        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Repaints the main form whenever this dialog loses activation.
    ''' </summary>
    Private Sub dlgAddressNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()

    End Sub
    Private Sub dlgAddressNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        modCom.SaveFormSize(Me, Nothing)
        ' The frame key is "ADDRDLG" followed by the vessel's ItemStamp, so the key is per vessel
        ' and not per address.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "ADDRDLG" & Vessel.ItemStamp, 2, flagOpenMode)

    End Sub
    ''' <summary>
    ''' Outside View mode, closing is never cancelled. If flagCanClose is True, as set by cbtOK,
    ''' SplashUpdated is shown first. If it is False, as after Cancel or the close box, it is set
    ''' True and the form closes without the splash; in Edit mode AddressEdited is first read back
    ''' from its stored row, so group flags and a number changed in the dialog are dropped.
    ''' </summary>
    Private Sub dlgAddressNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode <> "View" Then
            If Not flagCanClose Then
                If flagOpenMode = "Edit" Then AddressEdited.LoadByItemStamp(AddressEdited.ItemStamp)
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If


    End Sub
    ''' <summary>
    ''' Fills the fields from AddressEdited. Nothing goes back to it until OK, apart from the group
    ''' flags written in CloseUp, which a cancelled edit reads back from the stored row.
    ''' </summary>
    Private Sub procGetAddressData()

        With AddressEdited
            ' The number is shown in txtlblNumber, which procSetUpButtons never makes editable. It
            ' changes only through RefreshNumber, and cbtOK reads it back only when
            ' flagAddressNumberChanged is set.
            txtlblNumber.Text = .VOYAddressNumber
            txtCRMNumber.Text = .CRMAddressNumber
            txtVATNumber.Text = .VATNumber

            txtTitle.Text = .AddressTitle

            ' Items are looked up by their display text, so these strings must match the items of
            ' cmbAddressGroup exactly. Groups are only ever checked here, never unchecked.
            If .IsAgent Then
                cmbAddressGroup.Properties.Items("Agent").CheckState = CheckState.Checked
            End If
            If .IsVendor Then
                cmbAddressGroup.Properties.Items("Vendor").CheckState = CheckState.Checked
            End If
            If .IsManufacturer Then
                cmbAddressGroup.Properties.Items("Manufacturer").CheckState = CheckState.Checked
            End If
            If .IsTechnicalManager Then
                cmbAddressGroup.Properties.Items("Technical manager").CheckState = CheckState.Checked
            End If
            If .IsInvoicingAddress Then
                cmbAddressGroup.Properties.Items("Invoicing address").CheckState = CheckState.Checked
            End If
            If .IsDeliveryAddress Then
                cmbAddressGroup.Properties.Items("Delivery address").CheckState = CheckState.Checked
            End If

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
    ''' Public, so code holding this dialog can redisplay the number after AddressEdited changes.
    ''' Within this class it is called after the number is recomputed in cmbAddressGroup_CloseUp.
    ''' </summary>
    Public Sub RefreshNumber()


        With AddressEdited
            txtlblNumber.Text = .VOYAddressNumber
        End With
    End Sub
    Private Sub procSetUpButtons()
        ' Builds a caption such as "Address: Main Office - [Edit]" from the title loaded into
        ' AddressEdited.
        Me.Text = "Address: " & AddressEdited.AddressTitle & " - [" & flagOpenMode & "]"


        'Standard
        txtCRMNumber.Properties.ReadOnly = False
        ' Every field is first made editable, so only View mode, below, locks anything.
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


        ' New and Edit behave alike. Both may narrow cbtChangeNumber by access level, while View
        ' locks every field and disables the button outright.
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

                ' The access check runs only while the button is enabled. A button already
                ' disabled stays disabled, and a granted check cannot re-enable it.
                If cbtChangeNumber.Enabled = True Then
                    cbtChangeNumber.Enabled = modCom.GetAccessGranted("dlgAddressNewEdit", "cbtChangeNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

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

                If cbtChangeNumber.Enabled = True Then
                    cbtChangeNumber.Enabled = modCom.GetAccessGranted("dlgAddressNewEdit", "cbtChangeNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If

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

    ''' <summary>
    ''' The error text set by the Validating handlers decides the result: a non-zero Length converts
    ''' to True, so the message shows that text, focus returns to the control and True is returned.
    ''' An empty error text returns False.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Stores either the error text or an empty string on provErrEntry for this control.
    ''' funIsInvalidField later reads that stored text.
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
    ''' When no group is checked the editor shows no text, so at least one address group is
    ''' required.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.CheckedComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")

        Else
            provErrEntry.SetError(myCmb, "")

        End If

    End Sub
    ''' <summary>
    ''' Same rule as for the text box, applied to the MemoEdit fields.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)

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
    ''' Group flags are written to AddressEdited at once, not on OK; Cancel in Edit mode reads them
    ''' back from the stored row. The address number is then recomputed and shown again.
    ''' </summary>
    Private Sub cmbAddressGroup_CloseUp(sender As Object, e As CloseUpEventArgs) Handles cmbAddressGroup.CloseUp
        ' Group changes made while Load is filling the editor are ignored here.
        If flagLoadingData Then Exit Sub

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
    End Sub
    ''' <summary>
    ''' Sets or clears the error text on cmbAddressGroup, which funValidateControls then reads.
    ''' </summary>
    Private Sub cmbAddressGroup_Validating(sender As Object, e As CancelEventArgs) Handles cmbAddressGroup.Validating
        procValidateCmbNoEmptyDX(cmbAddressGroup, e.Cancel)
    End Sub
    ''' <summary>
    ''' Handles both txtTitle and txtAddressLine, and converts sender to MemoEdit, so both controls
    ''' must be MemoEdit editors.
    ''' </summary>
    Private Sub txtMemo_Validating(sender As Object, e As CancelEventArgs) Handles txtTitle.Validating, txtAddressLine.Validating
        Dim relMemo As DevExpress.XtraEditors.MemoEdit = sender
        procValidateMemoNoEmptyDX(relMemo, e.Cancel)
    End Sub

    ''' <summary>
    ''' Moving focus onto each required field and then to btnHelp makes that field lose focus, which
    ''' raises its Validating handler and refreshes the error text before it is read. The checks run
    ''' in the order title, group, address line, and stop at the first failure with only that field
    ''' reported. Other fields are not checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        txtTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtTitle) = True Then
            Return False
        End If
        cmbAddressGroup.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbAddressGroup) = True Then
            Return False
        End If
        txtAddressLine.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtAddressLine) = True Then
            Return False
        End If
        Return True

    End Function


    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The viewer setting picks between opening the in-application help form and handing the
        ' page to the shell. A viewer, location or language value not listed here does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' A new help form opens only when ManageFrame grants the "Help" frame. Otherwise
                ' the user is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim frm As New frmHelp
                    frm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when
                            ' TestInternetConnection reports no connection.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frm.HelpFilesLocation = "Local server"
                            Else
                                frm.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish set HelpFile. Any other language opens the
                            ' form with no file chosen.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frm.HelpFile = "9140_AddressesNewEditDelete.html"
                                Case "Polish"
                                    frm.HelpFile = "9140_AddressesNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frm.HelpFile = "9140_AddressesNewEditDelete.html"
                                Case "Polish"
                                    frm.HelpFile = "9140_AddressesNewEditDeletePOL.html"
                            End Select
                    End Select
                    frm.Show()
                    Exit Sub
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9140_AddressesNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9140_AddressesNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The page name is appended directly to HelpDirectoryLocal, so
                                ' that setting must already end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9140_AddressesNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9140_AddressesNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Closing with flagCanClose still False sends FormClosing down the path that reloads the
    ''' stored row in Edit mode.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Outside View mode, saving runs in a fixed order: validate, copy the fields into
    ''' AddressEdited, store it, point the grid selection at the record, refresh the owner, and only
    ''' then close.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        If flagOpenMode <> "View" Then

            If funValidateControls() = True Then
                With AddressEdited
                    If flagAddressNumberChanged Then
                        ' Copied from the label only when flagAddressNumberChanged is set.
                        ' Otherwise a number recomputed in CloseUp is already on the record.
                        .VOYAddressNumber = txtlblNumber.Text
                    End If
                    .CRMAddressNumber = txtCRMNumber.Text
                    .VATNumber = txtVATNumber.Text
                    .AddressTitle = txtTitle.Text
                    .AddressCountry = txtCountry.Text
                    .AddressLine = txtAddressLine.Text
                    .ContactPerson = txtContactPerson.Text
                    .ContactPhone = txtPhone.Text
                    .ContactMobile = txtMobile.Text
                    .ContactFax = txtFax.Text
                    .ContactEmail = txtEmail.Text
                    ' The modified stamp is the local time at the moment OK is pressed, before the
                    ' store is attempted.
                    .DateModified = Date.Now

                    Select Case flagOpenMode
                        Case "New"
                            ' A return of 1 counts as success. Any other value shows the message
                            ' and keeps the dialog open.
                            If .UpdateNew(True, False, "") = 1 Then
                                ' Makes the saved record the selected key of gridA in this
                                ' vessel's "ADDRESS" frame. The same key is then passed to the
                                ' owner's refresh.
                                frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "AddressesManager"
                                        ' With flagOpenFrom set to "AddressesManager", the owner
                                        ' must be an frmAddressesManager or the cast fails. With
                                        ' an empty flagOpenFrom nothing is refreshed.
                                        CType(Me.Owner, frmAddressesManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey, flagOpenMode)
                                    Case ""
                                End Select
                            Else
                                XtraMessageBox.Show("Address not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' The dialog stays open and flagCanClose is unchanged, so the
                                ' copied values remain on AddressEdited and the user can press OK
                                ' again.
                                Exit Sub
                            End If

                        Case "Edit"
                            ' Same flow as for a new record, but the record is stored through
                            ' UpdateEdit.
                            If .UpdateEdit(True, False, "") = 1 Then
                                frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "AddressesManager"
                                        CType(Me.Owner, frmAddressesManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ADDRESS" & Vessel.ItemStamp).ItemSelectedKeys("gridA").ItemKey, flagOpenMode)
                                    Case ""
                                End Select
                            Else
                                XtraMessageBox.Show("Address not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                    End Select

                End With
                ' Setting this makes FormClosing show SplashUpdated.
                flagCanClose = True

                Me.Close()
            Else
                ' Validation failed: funIsInvalidField has already shown the message and focused
                ' the field, and the dialog stays open.
                flagCanClose = False

            End If
        Else
            ' In View mode nothing is saved. FormClosing does nothing for View, so the dialog
            ' simply closes.
            flagCanClose = True
            Me.Close()

        End If

    End Sub
    Private Sub cbtChangeNumber_Click(sender As Object, e As EventArgs) Handles cbtChangeNumber.Click
        ' The number dialog receives the same AddressEdited and Vessel instances, and it is
        ' disposed as soon as its modal loop returns.
        Dim frm As New dlgAddressNumberChange(AddressEdited, Vessel)
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub
End Class
