Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit.API.Native
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ' Setting up buttons using user access level
    Private Sub procSetUpButtons()

        ' The mail sync and access level checks after this Select run on every call. They can only
        ' switch buttons off, so they override what a mode enables here. A mode other than "New",
        ' "Edit" or "View" leaves the controls as they are but still gets those two checks.
        Select Case flagOpenMode
            Case "New"
                ' Set up form header text
                If flagIsPart Then
                    Me.Text = "Part - [New]"
                    lblSubheader.Text = "New part for component: " & OwnerComponent.ComponentNumber & " - " & OwnerComponent.ComponentTitleUni
                Else
                    Me.Text = "Component - [New]"
                    lblSubheader.Text = "New component for component: " & OwnerComponent.ComponentNumber & " - " & OwnerComponent.ComponentTitleUni
                End If

                ' Set up row to enter new components number (product code) to the right of form's control
                cbtChangePartNumber.Left = 239
                cbtChangePartNumber.Enabled = False
                spinComponentNumberSufix.Visible = True

                ' Set up component edit controls
                spinComponentNumberSufix.Properties.ReadOnly = False
                spinRunHours.Properties.ReadOnly = False
                txtCodeNumber.Properties.ReadOnly = False
                txtOwnerNumber.Properties.ReadOnly = False
                memoComponentTitleUni.Properties.ReadOnly = False
                memoComponentTitleEng.Properties.ReadOnly = False
                richTechnicalDescription.ReadOnly = False
                cmbManufacturer.Properties.ReadOnly = False
                If flagCanChangeDevice Then
                    cmbDevice.Properties.ReadOnly = False
                Else
                    cmbDevice.Properties.ReadOnly = True
                End If
                cmbComponentType.Properties.ReadOnly = False
                richNotes.ReadOnly = False
                If flagCanBeSpareComponent Then chkIsSpareComponent.Enabled = True Else chkIsSpareComponent.Enabled = False

                ' Set up drawing and image controls and buttons
                panDrawing.Enabled = False

                ' Set up optional part group datagrid (should be enabled only for components)
                If flagIsPart Then

                    ' When part then set up part controls
                    cmbDevice.Properties.ReadOnly = True
                    ' This comes after the flagCanChangeDevice branch, so for parts the device
                    ' stays read-only whatever that flag says.
                    cmbComponentType.Properties.ReadOnly = True
                    gboxPartDetails.Enabled = True
                    spinMinInStock.Properties.ReadOnly = False
                    spinMaxInStock.Properties.ReadOnly = False
                    chkExpiry.Properties.ReadOnly = False
                    ' The expiry date follows chkExpiry only as it stands when this runs. Because
                    ' handlers call procSetUpButtons again after changes, the state is recomputed
                    ' each time.
                    If chkExpiry.Checked Then dtpExpiry.Enabled = True Else dtpExpiry.Enabled = False
                    dtpExpiry.Properties.ReadOnly = False
                    cmbUnit.Properties.ReadOnly = False
                    cmbLocation.Properties.ReadOnly = False
                    txtCatalogueNumber.Properties.ReadOnly = False
                    spinCataloguePrice.Properties.ReadOnly = False
                    memoCatalogueDetails.Properties.ReadOnly = False
                    ' Parts never get the critical equipment flag editable, even in New mode.
                    chkCriticalEquipment.Properties.ReadOnly = True
                Else

                    ' When component then disable part controls
                    gboxPartDetails.Enabled = False
                    ' These editors are made writable even though their group is disabled. The
                    ' group's Enabled state is what keeps them out of reach for components.
                    spinMinInStock.Properties.ReadOnly = False
                    spinMaxInStock.Properties.ReadOnly = False
                    chkExpiry.Properties.ReadOnly = False
                    dtpExpiry.Properties.ReadOnly = False
                    cmbUnit.Properties.ReadOnly = False
                    cmbLocation.Properties.ReadOnly = False
                    txtCatalogueNumber.Properties.ReadOnly = False
                    spinCataloguePrice.Properties.ReadOnly = False
                    memoCatalogueDetails.Properties.ReadOnly = False
                    chkCriticalEquipment.Properties.ReadOnly = False
                End If

            Case "Edit"
                ' Set up form header text
                Me.Text = ComponentEdited.ComponentNumber & " - " & ComponentEdited.ComponentTitleUni & " - [Edit]"

                ' Hide component number sufix spin (for components only we assume prefix stays same)
                spinComponentNumberSufix.Visible = False

                ' Set up component edit controls
                spinRunHours.Properties.ReadOnly = True ' Bacuse the value is linked to asset data
                txtCodeNumber.Properties.ReadOnly = False
                txtOwnerNumber.Properties.ReadOnly = False
                memoComponentTitleUni.Properties.ReadOnly = False
                memoComponentTitleEng.Properties.ReadOnly = False
                richTechnicalDescription.ReadOnly = False
                cmbManufacturer.Properties.ReadOnly = False
                If flagCanChangeDevice Then
                    cmbDevice.Properties.ReadOnly = False
                Else
                    cmbDevice.Properties.ReadOnly = True
                End If
                cmbComponentType.Properties.ReadOnly = False
                richNotes.ReadOnly = False
                If flagCanBeSpareComponent Then chkIsSpareComponent.Enabled = True Else chkIsSpareComponent.Enabled = False

                ' Set up drawing and image controls and buttons
                panDrawing.Enabled = True

                ' Set up optional part group datagrid (should be enabled only for components)
                If flagIsPart Then

                    ' Set up row to enter new components number (product code) to the right of form's control
                    cbtChangePartNumber.Left = 197
                    ' This is turned on only for parts in Edit. The access level check at the end
                    ' can still switch it off.
                    cbtChangePartNumber.Enabled = True

                    ' When part then set up part controls
                    cmbDevice.Properties.ReadOnly = True
                    cmbComponentType.Properties.ReadOnly = True
                    gboxPartDetails.Enabled = True
                    spinMinInStock.Properties.ReadOnly = False
                    spinMaxInStock.Properties.ReadOnly = False
                    chkExpiry.Properties.ReadOnly = False
                    If chkExpiry.Checked Then dtpExpiry.Enabled = True Else dtpExpiry.Enabled = False
                    dtpExpiry.Properties.ReadOnly = False
                    cmbUnit.Properties.ReadOnly = False
                    cmbLocation.Properties.ReadOnly = False
                    txtCatalogueNumber.Properties.ReadOnly = False
                    spinCataloguePrice.Properties.ReadOnly = False
                    memoCatalogueDetails.Properties.ReadOnly = False
                    chkCriticalEquipment.Properties.ReadOnly = True
                Else

                    ' Set up row to enter new components number (product code) to the right of form's control
                    cbtChangePartNumber.Left = 197
                    ' Components keep the same number position as parts in Edit, but the button
                    ' stays off.
                    cbtChangePartNumber.Enabled = False

                    ' When component then disable part controls
                    gboxPartDetails.Enabled = False
                    spinMinInStock.Properties.ReadOnly = False
                    spinMaxInStock.Properties.ReadOnly = False
                    chkExpiry.Properties.ReadOnly = False
                    dtpExpiry.Properties.ReadOnly = False
                    cmbUnit.Properties.ReadOnly = False
                    cmbLocation.Properties.ReadOnly = False
                    txtCatalogueNumber.Properties.ReadOnly = False
                    spinCataloguePrice.Properties.ReadOnly = False
                    memoCatalogueDetails.Properties.ReadOnly = False
                    chkCriticalEquipment.Properties.ReadOnly = False
                End If

            Case "View"
                ' Set up form header text
                Me.Text = ComponentEdited.ComponentNumber & " - " & ComponentEdited.ComponentTitleUni & " - [View]"

                ' Hide component number sufix spin (for components only we assume prefix stays same)
                cbtChangePartNumber.Left = 239
                cbtChangePartNumber.Enabled = False
                spinComponentNumberSufix.Visible = False

                ' Set up component edit controls
                spinRunHours.Properties.ReadOnly = True
                txtCodeNumber.Properties.ReadOnly = True
                txtOwnerNumber.Properties.ReadOnly = True
                memoComponentTitleUni.Properties.ReadOnly = True
                memoComponentTitleEng.Properties.ReadOnly = True
                richTechnicalDescription.ReadOnly = True
                cmbManufacturer.Properties.ReadOnly = True
                cmbDevice.Properties.ReadOnly = True
                cmbComponentType.Properties.ReadOnly = True
                richNotes.ReadOnly = True
                chkCriticalEquipment.Properties.ReadOnly = True
                chkIsSpareComponent.Properties.ReadOnly = True

                chkIsRunHours.Properties.ReadOnly = True

                ' Set up drawing and image controls and buttons
                panDrawing.Enabled = True
                ' The drawing panel stays enabled in View, but the second and third drawing
                ' buttons are turned off.
                cmbDrawing.Properties.Buttons(1).Enabled = False
                cmbDrawing.Properties.Buttons(2).Enabled = False

                ' Set up optional part group datagrid (should be enabled only for components)
                gboxPartDetails.Enabled = True
                ' In View the part group is enabled for parts and components alike. Every editor
                ' inside is read-only, so values show but cannot change.
                spinMinInStock.Properties.ReadOnly = True
                spinMaxInStock.Properties.ReadOnly = True
                chkExpiry.Properties.ReadOnly = True
                dtpExpiry.Properties.ReadOnly = True
                cmbUnit.Properties.ReadOnly = True
                cmbLocation.Properties.ReadOnly = True
                txtCatalogueNumber.Properties.ReadOnly = True
                spinCataloguePrice.Properties.ReadOnly = True
                memoCatalogueDetails.Properties.ReadOnly = True
        End Select

        ' Set up buttons due to component edited status
        If Vessel.SynchronizationType = "Mail" Then
            ' Disable change drawing if sync by mail
            cmbDrawing.Properties.Buttons(1).Enabled = False
            ' This runs after the mode block, so it also turns off the buttons that Edit mode left
            ' enabled.
            cmbDrawing.Properties.Buttons(2).Enabled = False
        End If

        ' Reduce number or buttons due to users access level
        If cbtChangePartNumber.Enabled Then cbtChangePartNumber.Enabled = GetAccessGranted("dlgComponentNewEdit", "cbtChangePartNumber", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

    End Sub
    ''' <summary>
    ''' The returned prefix keeps the separator itself. For example "1.2.3" gives "1.2." and part
    ''' "AB-12" gives "AB-". Parts look only for "-" and components only for ".", so "AB-12" as a
    ''' component is returned whole. An empty number returns the marker "Err0Len" rather than an
    ''' empty string.
    ''' </summary>
    Private Function funGetComponentNumberPrefix(ByVal ComponentNumber As String, ByVal IsPart As Boolean) As String
        ' Returns prefix of component number without sufix
        ' If string contains prefix postfix separator then all charactes before last poststfix separator are returned
        ' If prefix - postfix separator dot character not present then string is treated as prefix in new component relation

        funGetComponentNumberPrefix = ""

        ' In case componenbt number length is not 0 and is string
        If Not ComponentNumber.Length = 0 Then

            ' If this is part number then return number portion before last -
            If IsPart = True Then

                ' Browse component number from end to begining and return substring
                For position As Integer = ComponentNumber.Length - 1 To 0 Step -1

                    ' Is -
                    If ComponentNumber.Substring(position, 1) = "-" Then

                        ' Return partial adress beofre this position
                        funGetComponentNumberPrefix = ComponentNumber.Substring(0, position + 1)

                        ' Stop the loop
                        Exit For
                    End If
                Next
            Else

                ' Browse component number from end to begining and return substring
                For position As Integer = ComponentNumber.Length - 1 To 0 Step -1

                    ' Is separator dot
                    If ComponentNumber.Substring(position, 1) = "." Then

                        ' Return partial adress beofre this position
                        funGetComponentNumberPrefix = ComponentNumber.Substring(0, position + 1)

                        ' Stop the loop
                        Exit For
                    End If
                Next
            End If

            ' Not prefix present, all is prefix
            If funGetComponentNumberPrefix = "" Then funGetComponentNumberPrefix = ComponentNumber
        Else
            ' Component address length is 0 err
            funGetComponentNumberPrefix = "Err0Len"
        End If
    End Function
    ''' <summary>
    ''' Returns the integer after the last separator: "-" for parts, "." otherwise. For example
    ''' "1.2.3" gives 3 and "AB-12" gives 12. If the separator is missing the result stays -1, and
    ''' an empty number gives 0. The text after the last separator must convert with CInt. A
    ''' non-numeric tail such as "1.2.A" or a trailing separator such as "1.2." makes CInt throw.
    ''' ComponentNumber must not be Nothing, because .Length is read first.
    ''' </summary>
    Private Function funGetComponentNumberSufix(ByVal ComponentNumber As String, ByVal IsPart As Boolean) As Integer
        ' Returns integer value of component sufix in its number
        ' If string contains prefix posfix separator then integer value after after last separator is returned
        ' If separator not present then 0 is returned as assumption that this is first component number
        ' Means -1 is retured as error detection

        funGetComponentNumberSufix = -1

        ' In case componenbt number length is not 0 and is string
        If Not ComponentNumber.Length = 0 Then

            ' If this is part number then return number portion after last -
            If IsPart = True Then

                ' Browse component number from end to begining and return substring
                For position As Integer = ComponentNumber.Length - 1 To 0 Step -1

                    ' Is -
                    If ComponentNumber.Substring(position, 1) = "-" Then

                        ' Return partial from thiis position until end 
                        funGetComponentNumberSufix = CInt(ComponentNumber.Substring(position + 1, ComponentNumber.Length - (position + 1)))

                        ' Stop the loop
                        Exit For
                    End If
                Next
            Else

                ' Browse component number from end to begining and return substring
                For position As Integer = ComponentNumber.Length - 1 To 0 Step -1

                    ' Is separator dot
                    If ComponentNumber.Substring(position, 1) = "." Then

                        ' Return partial from thiis position until end 
                        funGetComponentNumberSufix = CInt(ComponentNumber.Substring(position + 1, ComponentNumber.Length - (position + 1)))

                        ' Stop the loop
                        Exit For
                    End If
                Next
            End If

            ' Not possible to get sufix
            If funGetComponentNumberSufix = -1 Then funGetComponentNumberSufix = -1
        Else
            ' Component address length is 0
            funGetComponentNumberSufix = 0
        End If
    End Function
    ''' <summary>
    ''' Any non-empty error text on the control counts as invalid. The message is shown once and
    ''' focus goes back to the control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        ' Returns if entry data in validated accontrol is allowed
        If (Not provErrEntry.GetError(ValidatedControl).Length = 0) Then

            ' Inform user about improper data entry
            DevExpress.XtraEditors.XtraMessageBox.Show(("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString()), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The result is kept only as error text in provErrEntry. Setting "" clears it, and
    ''' funIsInvalidField reads it back later.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate empty values in user input control

        ' Prevent empty string in controls
        If myTextBox.Text.Length() = 0 Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As MemoEdit, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate empty values in user input control

        ' Prevent empty string in controls
        If myTextBox.Text.Length() = 0 Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' The text must be strictly longer than the prefix and start with it. With prefix "Pump, " (6
    ''' chars), "Pump, seal" passes, while "Pump, " alone and "Pumps" fail. An empty FixedPrefix
    ''' skips the check and clears any earlier error.
    ''' </summary>
    Private Sub procValidateMemoFixedPrefixDX(ByVal myTextBox As MemoEdit, ByVal FixedPrefix As String, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate prefix in textbox
        ' Markes all characters up to length of max searched fixed prefix string
        If FixedPrefix.Length > 0 Then

            ' Is lenght of searched prefix greater than length of selected substring
            If myTextBox.Text.Length <= FixedPrefix.Length Then cancel_event = True Else If myTextBox.Text.Substring(0, FixedPrefix.Length) <> FixedPrefix Then cancel_event = True
        End If

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myTextBox, "New component title must contain name of its component parent. Recommended title is:" & vbLf & "Parent component title, new componenet title")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Only empty display text fails, so any typed value passes even if it is not in the list.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate empty values in user input control

        ' Prevent empty string in controls
        If myCmb.Text.Length() = 0 Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Both bounds are inclusive. A value equal to MinValue or MaxValue passes.
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As SpinEdit, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate values out of range in user input control

        ' Prevent value out of range in controls
        If mySpin.Value < mySpin.Properties.MinValue Or mySpin.Value > mySpin.Properties.MaxValue Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(mySpin, "Value out of range!")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(mySpin, "")
        End If
    End Sub
    ''' <summary>
    ''' Only Nothing counts as empty.
    ''' </summary>
    Private Sub procValidateDtpNoEmptyDX(ByVal myDtpDate As DateEdit, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate empty VALUES IN USER INPUT dtp CONTROL'S

        ' Prevent empty value in control
        If myDtpDate.EditValue Is Nothing Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myDtpDate, "Empty field not alowed !")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myDtpDate, "")
        End If
    End Sub
    ''' <summary>
    ''' The limit applies to the plain text length, not the RTF markup. Exactly 30000 characters
    ''' still passes.
    ''' </summary>
    Private Sub procValidateRtfNoMaxDX(ByVal myRtfBox As DevExpress.XtraRichEdit.RichEditControl, ByVal cancel_event As Boolean)
        ' Generic sub procedure to validate to long VALUES IN USER INPUT RTF CONTROL

        ' Prevent too long value in control
        If myRtfBox.Text.Length() > 30000 Then cancel_event = True

        ' Post result for validation events
        If cancel_event Then

            ' Put err message to the error provider
            provErrEntry.SetError(myRtfBox, "Input data to long !")
        Else

            ' Remove err message from the error provider
            provErrEntry.SetError(myRtfBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Moving focus into each control and then onto btnHelp makes that control raise its Validating
    ''' event, so its error text is current before funIsInvalidField reads it. The checks run in
    ''' this fixed order and stop at the first failure, so only one message is shown and focus
    ''' returns to that control.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        ' Force control validation
        spinComponentNumberSufix.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinComponentNumberSufix) Then Return False
        spinRunHours.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinRunHours) Then Return False
        spinMinInStock.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinMinInStock) Then Return False
        spinMaxInStock.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinMaxInStock) Then Return False
        spinCataloguePrice.Focus()
        btnHelp.Focus()
        If funIsInvalidField(spinCataloguePrice) Then Return False
        memoComponentTitleUni.Focus()
        btnHelp.Focus()
        If funIsInvalidField(memoComponentTitleUni) Then Return False
        memoComponentTitleEng.Focus()
        btnHelp.Focus()
        If funIsInvalidField(memoComponentTitleEng) Then Return False
        richTechnicalDescription.Focus()
        btnHelp.Focus()
        If funIsInvalidField(richTechnicalDescription) Then Return False
        richNotes.Focus()
        btnHelp.Focus()
        If funIsInvalidField(richNotes) Then Return False
        memoCatalogueDetails.Focus()
        btnHelp.Focus()
        If funIsInvalidField(memoCatalogueDetails) Then Return False
        cmbUnit.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbUnit) Then Return False
        cmbLocation.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbLocation) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' One handler serves all spins, so each one is checked only against its own MinValue and
    ''' MaxValue.
    ''' </summary>
    Private Sub spinALL_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles spinComponentNumberSufix.Validating, spinCataloguePrice.Validating, spinMaxInStock.Validating, spinMinInStock.Validating, spinRunHours.Validating
        Dim thisSpin As SpinEdit = DirectCast(sender, SpinEdit)
        procValidateSpinInRangeDX(thisSpin, e.Cancel)
    End Sub
    Private Sub memoComponentTitleUni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles memoComponentTitleUni.KeyPress

        ' Adding default text to the beginning of description only if new component to be added by non admin user
        If flagIsPart = False AndAlso flagOpenMode = "New" AndAlso CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then
            ' ", " accounts for the + 2. With an owner title "Pump", any text shorter than 6
            ' characters is replaced by "Pump, " with the caret at the end. Deleting back into the
            ' prefix therefore restores it on the next key press.
            If Not memoComponentTitleUni.Text.Length >= (OwnerComponent.ComponentTitleUni.Length + 2) Then
                memoComponentTitleUni.Text = OwnerComponent.ComponentTitleUni & ", "
                memoComponentTitleUni.SelectionStart = memoComponentTitleUni.Text.Length
            End If
        End If
    End Sub
    Private Sub memoComponentTitleUni_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles memoComponentTitleUni.Validating
        If flagIsPart = True Then
            ' Parts only need a non-empty title, whatever the mode or access level.
            procValidateMemoNoEmptyDX(memoComponentTitleUni, e.Cancel)
        Else

            ' Validating content of description for new component depends on user access level, edited component needs non-empty title
            If flagOpenMode = "New" Then
                ' Users with access level below 9 must keep the owner's title and ", " as the
                ' start. Level 9 and above only need a non-empty title.
                If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then
                    procValidateMemoFixedPrefixDX(memoComponentTitleUni, OwnerComponent.ComponentTitleUni & ", ", e.Cancel)
                Else
                    procValidateMemoNoEmptyDX(memoComponentTitleUni, e.Cancel)
                End If
            ElseIf flagOpenMode = "Edit" Then
                procValidateMemoNoEmptyDX(memoComponentTitleUni, e.Cancel)
            End If
        End If
    End Sub
    Private Sub memoComponentTitleEng_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles memoComponentTitleEng.KeyPress

        ' Adding default text to the beginning of description only if new component to be added by non admin user
        If flagIsPart = False AndAlso flagOpenMode = "New" AndAlso CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then
            ' Same rule as the Uni title, using the owner's Eng title. For example "Pump" (4)
            ' forces "Pump, " when the text is under 6 characters.
            If Not memoComponentTitleEng.Text.Length >= (OwnerComponent.ComponentTitleEng.Length + 2) Then
                memoComponentTitleEng.Text = OwnerComponent.ComponentTitleEng & ", "
                memoComponentTitleEng.SelectionStart = memoComponentTitleEng.Text.Length
            End If
        End If
    End Sub
    Private Sub memoComponentTitleEng_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles memoComponentTitleEng.Validating
        If flagIsPart = True Then
            procValidateMemoNoEmptyDX(memoComponentTitleEng, e.Cancel)
        Else

            ' Validating content of description only if new component to be added by non admin user
            If flagOpenMode = "New" Then
                ' Same rule as the Uni title, checked against the owner's Eng title.
                If CInt(frmZALVINIA.ZALVINIA.User.AccessLevel) < 9 Then
                    procValidateMemoFixedPrefixDX(memoComponentTitleEng, OwnerComponent.ComponentTitleEng & ", ", e.Cancel)
                Else
                    procValidateMemoNoEmptyDX(memoComponentTitleEng, e.Cancel)
                End If
            End If
        End If
    End Sub
    Private Sub richTechnicalDescription_DoubleClick(sender As Object, e As System.EventArgs) Handles richTechnicalDescription.DoubleClick
        ' Shown modally, so this form waits until the notes dialog closes. The control and the
        ' open mode are passed along.
        Dim dlgNotesRtf As New dlgNotesRtf(richTechnicalDescription, Vessel, "ComponentDescription", flagOpenMode)
        dlgNotesRtf.ShowDialog(Me)
    End Sub
    Private Sub richNotes_DoubleClick(sender As Object, e As System.EventArgs) Handles richNotes.DoubleClick
        ' Same as the technical description, but with "ComponentNotes" as the notes kind.
        Dim dlgNotesRtf As New dlgNotesRtf(richNotes, Vessel, "ComponentNotes", flagOpenMode)
        dlgNotesRtf.ShowDialog(Me)
    End Sub
    Private Sub richALL_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles richTechnicalDescription.Validating, richNotes.Validating
        Dim thisRich As DevExpress.XtraRichEdit.RichEditControl = DirectCast(sender, DevExpress.XtraRichEdit.RichEditControl)
        procValidateRtfNoMaxDX(thisRich, e.Cancel)
    End Sub
    Private Sub cmbALL_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbLocation.Validating, cmbUnit.Validating
        Dim thisCmb As ComboBoxEdit = DirectCast(sender, ComboBoxEdit)
        procValidateCmbNoEmptyDX(thisCmb, e.Cancel)
    End Sub
    Private Sub cmbManufacturer_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbManufacturer.SelectedIndexChanged
        ' While the form is loading, selection changes must not write back to ComponentEdited or
        ' rerun the setup.
        If flagLoadingData = False Then
            ' The manufacturer is looked up by its displayed title, so it depends on the title
            ' matching stored data.
            ComponentEdited.GetManufacturerDataByTitle(cmbManufacturer.Text)
            procSetUpButtons()
        End If
    End Sub
    Private Sub cmbDevice_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbDevice.SelectedIndexChanged
        If flagLoadingData = False Then

            ' The device is stored by its display text, not by an id.
            ComponentEdited.DeviceTitle = cmbDevice.Text

            procSetUpButtons()
        End If
    End Sub
    Private Sub cmbComponentType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbComponentType.SelectedIndexChanged
        If flagLoadingData = False Then
            ' The component type is stored by its display text.
            ComponentEdited.ComponentType = cmbComponentType.Text

            procSetUpButtons()
        End If
    End Sub
    Private Sub chkCriticalEquipment_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCriticalEquipment.CheckedChanged
        If flagLoadingData = False Then
            ComponentEdited.IsCriticalEquipment = chkCriticalEquipment.Checked
            ' procSetUpButtons reruns after each change, so every control it touches must be set
            ' in each branch to give the same result again.
            procSetUpButtons()
        End If
    End Sub
    Private Sub chkIsRunHours_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkIsRunHours.CheckedChanged
        If flagLoadingData = False Then
            ComponentEdited.IsRunHours = chkIsRunHours.Checked

            ' Default that run hours should start with 0 if indicator is not checked
            If chkIsRunHours.Checked = False Then
                ' Unchecking resets the spin to 0, and checking restores ComponentEdited.RunHours.
                ' The stored value is not cleared here, so checking again brings it back.
                spinRunHours.Value = 0
            Else
                spinRunHours.Value = ComponentEdited.RunHours
            End If

            procSetUpButtons()
        End If
    End Sub

End Class
