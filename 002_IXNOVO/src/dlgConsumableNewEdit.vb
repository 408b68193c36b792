' Lets a user create, edit or view one consumable record held in a clsPOConsumable object, and
' saves it through that object's UpdateNew or UpdateEdit. The constructor stores the object, the
' open mode and a second "ghost" copy. Load fills the unit and group combo boxes from the
' database, copies the object's values into the controls and sets read-only states by mode and
' access rights. The combo handlers write user choices back into the object, which recalculates
' the number and titles. OK validates the controls, copies them into the object, saves it,
' refreshes the owner chosen by flagOpenFrom and closes; FormClosing shows the update splash only
' after a successful save.
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.Utils

Public Class dlgConsumableNewEdit
    '-----------------------------------------------------------------------------------------------------------------
    '   ENTRY BOOKEEPING
    '-----------------------------------------------------------------------------------------------------------------
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Declared with Nothing, which for a Boolean is False. OK sets it to True only after a
    ''' successful save, and FormClosing reads it to decide whether SplashUpdated is shown.
    ''' </summary>
    Public flagCanClose As Boolean = Nothing
    Public flagOpenMode As String                      ' machine state: New, Edit, View
    ''' <summary>
    ''' Database the combo lists are read from and the ghost object is built with; when it is empty,
    ''' both combo reload procedures do nothing.
    ''' </summary>
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' Selects which owner form OK refreshes after a save: "ConsumablesManager", "ROItemCONNewEdit"
    ''' or "" for none.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Language passed to the object's unit-stamp lookup and UpdateNew/UpdateEdit; the constructor
    ''' replaces this default with its Language argument.
    ''' </summary>
    Private flgLanguage As String = "Polish"
    ''' <summary>
    ''' Record shown by the dialog; the combo handlers and OK write user choices into it before it
    ''' is saved.
    ''' </summary>
    Private ConsumableEdited As clsPOConsumable
    ''' <summary>
    ''' Reference copy used by the group combo handlers: choosing a group equal to the ghost's
    ''' restores the ghost's number and flags instead of generating a new number.
    ''' </summary>
    Private ConsumableEditedGhost As clsPOConsumable
    '-----------------------------------------------------------------------------------------------------------------
    '   CONSTRUCTOR
    '-----------------------------------------------------------------------------------------------------------------
    Sub New(ByRef relConsumableEdited As clsPOConsumable, relVesselsConnectionString As String,
            relOpenMode As String, relOpenFrom As String, ByVal Language As String)
        ' Set before InitializeComponent so that SelectedIndexChanged events raised while controls
        ' are built and filled are ignored; Load clears it as its last step.
        flagLoadingData = True
        ' This call is required by the designer.
        Me.InitializeComponent()
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        ConsumableEdited = relConsumableEdited
        flagOpenMode = relOpenMode
        ' In Edit mode the ghost is built from the record's ItemStamp; in New and View modes it is
        ' built from the record's group number and order-reason flag instead.
        If flagOpenMode = "Edit" Then
            ConsumableEditedGhost = New clsPOConsumable(ConsumableEdited.ItemStamp, VesselsConnectionString,
                                                        frmZALVINIA.ZALVINIA.SystemLanguage)
        Else
            ConsumableEditedGhost = New clsPOConsumable(ConsumableEdited.ConsumableGroupNumber,
                                                        ConsumableEdited.IsOrderReasonRequired,
                                                        VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
        End If

        flagOpenFrom = relOpenFrom
        flgLanguage = Language
        ' The spell checker culture follows the system language; for any language other than
        ' Polish or English it keeps its designer setting.
        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
            Case "Polish"
                Dim Culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = Culture
            Case "English"
                Dim Culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = Culture
        End Select
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '           FORM EVENTS
    '----------------------------------------------------------------------------------------------------------------
    Private Sub dlgConsumableNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' At exactly 96 DPI only the number box is made bold. At any other DPI every font is
        ' multiplied by 100 / DpiX, so at 120 DPI a 9 pt font becomes 9 × 100 / 120 = 7.5 pt.
        Dim g As Graphics = Me.CreateGraphics
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            txtConsumableNumber.Font = New Font(txtConsumableNumber.Font.FontFamily, txtConsumableNumber.Font.Size,
                                                FontStyle.Bold)
        Else 'set fonts appropriate for large and normal monitor resolutions
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / g.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / g.DpiX)
            txtConsumableNumber.Font = New Font(txtConsumableNumber.Font.FontFamily,
                                                txtConsumableNumber.Font.Size * 100 / g.DpiX, FontStyle.Bold)
            txtConsumableTitle.Font = New Font(txtConsumableTitle.Font.FontFamily,
                                               txtConsumableTitle.Font.Size * 100 / g.DpiX)
            cmbConsumableGroupNumber.Font =
                New Font(cmbConsumableGroupNumber.Font.FontFamily,
                         cmbConsumableGroupNumber.Font.Size * 100 / g.DpiX)
            cmbConsumableGroupTitle.Font = New Font(cmbConsumableGroupTitle.Font.FontFamily,
                                                    cmbConsumableGroupTitle.Font.Size * 100 / g.DpiX)
            cmbUnit.Font = New Font(cmbUnit.Font.FontFamily, cmbUnit.Font.Size * 100 / g.DpiX)
            txtUnitDescription.Font = New Font(txtUnitDescription.Font.FontFamily,
                                               txtUnitDescription.Font.Size * 100 / g.DpiX)
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / g.DpiX)
            txtUnitPrice.Font = New Font(txtUnitPrice.Font.FontFamily, txtUnitPrice.Font.Size * 100 / g.DpiX)
            cmbCurrency.Font = New Font(cmbCurrency.Font.FontFamily, cmbCurrency.Font.Size * 100 / g.DpiX)
            chkIsOriginal.Font = New Font(chkIsOriginal.Font.FontFamily, chkIsOriginal.Font.Size * 100 / g.DpiX)
            chkIsOrderingReasonRequired.Font = (New Font(chkIsOrderingReasonRequired.Font.FontFamily,
                                                         chkIsOrderingReasonRequired.Font.Size * 100 / g.DpiX))
            LabelControl1.Font = (New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / g.DpiX))
            LabelControl2.Font = (New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / g.DpiX))
            LabelControl3.Font = (New Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / g.DpiX))
            LabelControl4.Font = (New Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / g.DpiX))
            LabelControl5.Font = (New Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / g.DpiX))
            LabelControl6.Font = (New Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / g.DpiX))
            LabelControl7.Font = (New Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / g.DpiX))
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object is only needed to read DpiX, so it is released before the data
        ' steps.
        g.Dispose()
        modCom.GetFormSize(Me, True)
        ' Both combo lists are filled before procGetConsumableData sets their Text, and
        ' flagLoadingData stays True until procSetUpButtons has run, so none of these assignments
        ' reaches the SelectedIndexChanged handlers.
        procReloadCmbUnits()
        procReloadCmbConsumablesGroups()
        procGetConsumableData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub
    ''' <summary>
    ''' Refreshes owner form on deactivation of this dialog
    ''' </summary>
    Private Sub dlgConsumableNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Refreshes the owning frmZALVINIA whenever focus leaves this dialog.
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves form size and releases the frame on closing
    ''' </summary>
    Private Sub dlgConsumableNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the form size, then tells the frame manager that a "CONDLG" frame in this open
        ' mode has closed; the manager's result is stored in flagCanClose.
        modCom.SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "CONDLG", 1, flagOpenMode)
    End Sub
    ''' <summary>
    ''' Shows update confirmation on closing after an update
    ''' </summary>
    Private Sub dlgConsumableNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) _
    Handles MyBase.FormClosing
        'flagCanClose becomes false if Update is clicked when errors in entry are found
        If flagOpenMode <> "View" Then
            ' Closing is never cancelled here. If no save happened (for example Cancel was
            ' pressed), the flag is reset and the form closes silently; after a successful save OK
            ' has set it to True, so SplashUpdated is shown first. In View mode neither branch
            ' runs.
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '           FORM SUBPROCEDURES
    '----------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' GETS CONSUMABLE DATA FROM EXISTING OBJECT 
    ''' </summary>
    Private Sub procGetConsumableData()
        ' Copies every displayed value from the record into the controls; it is called only from
        ' Load, while flagLoadingData is still True.
        With ConsumableEdited
            txtConsumableNumber.Text = .ConsumableNumber
            txtConsumableTitle.Text = .ConsumableTitle
            procGetConsumableGroupData()
            txtRemarks.Text = .Remarks
            procGetConsumableUnitData()
            ' The price is shown with two decimals, so 12.5 appears as "12.50" in the current
            ' culture's number format.
            txtUnitPrice.Text = FormatNumber(.UnitPrice, 2)
            cmbCurrency.Text = .UnitPriceCurrency
            chkIsOriginal.Checked = .IsOriginalConsumable
            chkIsOrderingReasonRequired.Checked = .IsOrderReasonRequired
        End With
    End Sub
    ''' <summary>
    ''' GETS CONSUMABLE GROUP DATA FROM EXISTING OBJECT 
    ''' </summary>
    Private Sub procGetConsumableGroupData()
        ' Refreshes only the group combos and the two flags; both group combo handlers call it
        ' after the record has recalculated its group number and title.
        With ConsumableEdited
            cmbConsumableGroupNumber.Text = .ConsumableGroupNumber
            cmbConsumableGroupTitle.Text = .ConsumableGroupTitle
            chkIsOriginal.Checked = .IsOriginalConsumable
            chkIsOrderingReasonRequired.Checked = .IsOrderReasonRequired
        End With
    End Sub
    ''' <summary>
    ''' Refreshes the unit title and description after the record has looked up the unit chosen in
    ''' cmbUnit.
    ''' </summary>
    Private Sub procGetConsumableUnitData()
        With ConsumableEdited
            cmbUnit.Text = .UnitTitle
            txtUnitDescription.Text = .UnitDescription
        End With
    End Sub
    ''' <summary>
    ''' SET UP BUTTONS ACCORDING ENTRY MODE AND RIGHTS
    ''' </summary>
    Private Sub procSetUpButtons()
        ' The caption shows the current number and mode, so it changes when a group change gives
        ' the record a new number.
        Me.Text = "Consumable: " & ConsumableEdited.ConsumableNumber & " - [" & flagOpenMode & "]"
        ' Every editable control is first reset to editable, so each mode below only has to lock
        ' fields; a mode string other than New, Edit or View keeps this baseline.
        txtConsumableNumber.Properties.ReadOnly = True 'forced in all modes
        txtConsumableTitle.Properties.ReadOnly = False
        cmbConsumableGroupNumber.Properties.ReadOnly = False
        cmbConsumableGroupTitle.Properties.ReadOnly = False
        cmbUnit.Properties.ReadOnly = False
        txtUnitPrice.Properties.ReadOnly = False
        cmbCurrency.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        chkIsOriginal.Properties.ReadOnly = False
        chkIsOrderingReasonRequired.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                ' Both New branches lock the number, the group combos and the original flag. They
                ' differ only in the order-reason check box, which is editable once the record has
                ' a number.
                If ConsumableEdited.ConsumableNumber <> "" Then
                    txtConsumableNumber.Properties.ReadOnly = True
                    txtConsumableTitle.Properties.ReadOnly = False
                    ' With a number already assigned, the group combos stay locked without an
                    ' access check. After a group choice gives the record a number, the handler's
                    ' call back into this procedure therefore locks the group combos.
                    cmbConsumableGroupNumber.Properties.ReadOnly = True
                    cmbConsumableGroupTitle.Properties.ReadOnly = True
                    cmbUnit.Properties.ReadOnly = False
                    txtUnitPrice.Properties.ReadOnly = False
                    cmbCurrency.Properties.ReadOnly = False
                    txtRemarks.Properties.ReadOnly = False
                    chkIsOriginal.Properties.ReadOnly = True
                    chkIsOrderingReasonRequired.Properties.ReadOnly = False
                Else
                    txtConsumableNumber.Properties.ReadOnly = True
                    txtConsumableTitle.Properties.ReadOnly = False
                    cmbConsumableGroupNumber.Properties.ReadOnly = True
                    cmbConsumableGroupTitle.Properties.ReadOnly = True
                    cmbUnit.Properties.ReadOnly = False
                    txtUnitPrice.Properties.ReadOnly = False
                    cmbCurrency.Properties.ReadOnly = False
                    txtRemarks.Properties.ReadOnly = False
                    chkIsOriginal.Properties.ReadOnly = True
                    chkIsOrderingReasonRequired.Properties.ReadOnly = True
                    ' With no number yet, the group combos and the order-reason flag are unlocked
                    ' only when GetAccessGranted allows them for the user's access level. Both
                    ' group combos use the same "cmbConsumableGroup" right.
                    If cmbConsumableGroupTitle.Properties.ReadOnly Then
                        cmbConsumableGroupTitle.Properties.ReadOnly =
                            Not modCom.GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup",
                                                        frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                        frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                    If cmbConsumableGroupNumber.Properties.ReadOnly Then
                        cmbConsumableGroupNumber.Properties.ReadOnly =
                            Not modCom.GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup",
                                                        frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                        frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                    If chkIsOrderingReasonRequired.Properties.ReadOnly Then
                        chkIsOrderingReasonRequired.Properties.ReadOnly =
                            Not modCom.GetAccessGranted("dlgConsumableNewEdit", "chkIsOrderingReasonRequired",
                                                        frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                        frmZALVINIA.ZALVINIA.VesselsConnectionString)
                    End If
                End If
            ' Edit locks the group combos and both check boxes, then unlocks each one that the
            ' user's access level allows, using the control names as the right keys.
            Case "Edit"
                txtConsumableNumber.Properties.ReadOnly = True
                txtConsumableTitle.Properties.ReadOnly = False
                cmbConsumableGroupNumber.Properties.ReadOnly = True
                cmbConsumableGroupTitle.Properties.ReadOnly = True
                cmbUnit.Properties.ReadOnly = False
                txtUnitPrice.Properties.ReadOnly = False
                cmbCurrency.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
                chkIsOriginal.Properties.ReadOnly = True
                chkIsOrderingReasonRequired.Properties.ReadOnly = True
                If cmbConsumableGroupTitle.Properties.ReadOnly Then
                    cmbConsumableGroupTitle.Properties.ReadOnly =
                        Not modCom.GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup",
                                                    frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                    frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If cmbConsumableGroupNumber.Properties.ReadOnly Then
                    cmbConsumableGroupNumber.Properties.ReadOnly =
                        Not modCom.GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup",
                                                    frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                    frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If chkIsOriginal.Properties.ReadOnly Then
                    chkIsOriginal.Properties.ReadOnly =
                        Not modCom.GetAccessGranted("dlgConsumableNewEdit", "chkIsOriginal",
                                                    frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                    frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
                If chkIsOrderingReasonRequired.Properties.ReadOnly Then
                    chkIsOrderingReasonRequired.Properties.ReadOnly =
                        Not modCom.GetAccessGranted("dlgConsumableNewEdit", "chkIsOrderingReasonRequired",
                                                    frmZALVINIA.ZALVINIA.User.AccessLevel,
                                                    frmZALVINIA.ZALVINIA.VesselsConnectionString)
                End If
            ' View locks every control; OK then only closes the dialog.
            Case "View"
                txtConsumableNumber.Properties.ReadOnly = True
                txtConsumableTitle.Properties.ReadOnly = True
                cmbConsumableGroupNumber.Properties.ReadOnly = True
                cmbConsumableGroupTitle.Properties.ReadOnly = True
                cmbUnit.Properties.ReadOnly = True
                txtUnitPrice.Properties.ReadOnly = True
                cmbCurrency.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
                chkIsOriginal.Properties.ReadOnly = True
                chkIsOrderingReasonRequired.Properties.ReadOnly = True
        End Select
    End Sub
    ''' <summary>
    ''' RELOADS COMBO BOX OF UNITS FROM MAUNITS
    ''' </summary>
    Private Sub procReloadCmbUnits()
        ' With an empty connection string the unit list is left as the designer built it.
        If VesselsConnectionString <> "" Then
            Dim sConnection As SqlConnection = New SqlConnection(VesselsConnectionString)
            Dim sSQLString As String = ""
            ' Polish reads MAU_UnitTitle and English reads MAU_UnitTitleEng; the same choice is
            ' repeated when the rows are read.
            Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                Case "Polish"
                    sSQLString = "SELECT MAU_UnitTitle FROM MAUnits ORDER BY MAU_UnitTitle ASC"
                Case "English"
                    sSQLString = "SELECT MAU_UnitTitleEng FROM MAUnits ORDER BY MAU_UnitTitleEng ASC"
            End Select
            Dim sCommand As SqlCommand = New SqlCommand(sSQLString, sConnection)
            Try
                sConnection.Open()
                Dim sReader As SqlDataReader = sCommand.ExecuteReader
                ' A blank first item lets the user clear the unit; the cmbCMB validation then
                ' reports the empty field. Null titles are skipped.
                cmbUnit.Properties.Items.Clear()
                cmbUnit.Properties.Items.Add("")
                While sReader.Read()
                    Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                        Case "Polish"
                            If Not sReader("MAU_UnitTitle") Is DBNull.Value Then _
                                cmbUnit.Properties.Items.Add(sReader("MAU_UnitTitle").ToString)
                        Case "English"
                            If Not sReader("MAU_UnitTitleEng") Is DBNull.Value Then _
                                cmbUnit.Properties.Items.Add(sReader("MAU_UnitTitleEng").ToString)
                    End Select

                End While
                sReader.Close()
                sConnection.Close()
            Catch ex As Exception
                sConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills both group combos from one query ordered by group title, so the number list also
    ''' follows title order. Each list skips its own nulls independently, so a row's title and
    ''' number need not sit at the same position; the handlers match number and title through the
    ''' record, not through the position.
    ''' </summary>
    Private Sub procReloadCmbConsumablesGroups()
        If VesselsConnectionString <> "" Then
            Dim sConnection As SqlConnection = New SqlConnection(VesselsConnectionString)
            Dim sSQLString As String = "SELECT POG_GroupNumber, POG_GroupTitle FROM POConsumablesGroups ORDER BY POG_GroupTitle ASC"
            Dim sCommand As SqlCommand = New SqlCommand(sSQLString, sConnection)
            Try
                sConnection.Open()
                Dim sReader As SqlDataReader = sCommand.ExecuteReader
                cmbConsumableGroupTitle.Properties.Items.Clear()
                cmbConsumableGroupTitle.Properties.Items.Add("")
                cmbConsumableGroupNumber.Properties.Items.Clear()
                cmbConsumableGroupNumber.Properties.Items.Add("")
                While sReader.Read()
                    If Not sReader("POG_GroupTitle") Is DBNull.Value Then _
                        cmbConsumableGroupTitle.Properties.Items.Add(sReader("POG_GroupTitle").ToString)
                    If Not sReader("POG_GroupNumber") Is DBNull.Value Then _
                        cmbConsumableGroupNumber.Properties.Items.Add(sReader("POG_GroupNumber").ToString)
                End While
                sReader.Close()
                sConnection.Close()
            Catch ex As Exception
                sConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs only after Load. Choosing a different group title than the ghost's makes the record
    ''' generate a new number; choosing the ghost's title restores the ghost's number and
    ''' order-reason flag. The record then resolves the group number for that title, and the number
    ''' box, group controls and lock states are redrawn.
    ''' </summary>
    Private Sub cmbConsumableGroupTitle_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cmbConsumableGroupTitle.SelectedIndexChanged
        If Not flagLoadingData Then
            With ConsumableEdited
                .ConsumableGroupTitle = cmbConsumableGroupTitle.Text
                If .ConsumableGroupTitle <> ConsumableEditedGhost.ConsumableGroupTitle Then
                    .SetConsumableNumber()
                Else
                    .ConsumableNumber = ConsumableEditedGhost.ConsumableNumber
                    .IsOrderReasonRequired = ConsumableEditedGhost.IsOrderReasonRequired
                End If
                .GetConsumableGroupNumberTitle()
                txtConsumableNumber.Text = .ConsumableNumber
                procGetConsumableGroupData()
                procSetUpButtons()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Same idea as the title handler but keyed on the group number: a different number than the
    ''' ghost's generates a new consumable number for that group, and going back restores the
    ''' ghost's number, original flag and order-reason flag. The number text box is not written
    ''' here.
    ''' </summary>
    Private Sub cmbConsumableGroupNumber_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cmbConsumableGroupNumber.SelectedIndexChanged
        If Not flagLoadingData Then
            With ConsumableEdited
                .ConsumableGroupNumber = cmbConsumableGroupNumber.Text
                If .ConsumableGroupNumber <> ConsumableEditedGhost.ConsumableGroupNumber Then
                    .SetConsumableNumber(.ConsumableGroupNumber)
                Else
                    .ConsumableNumber = ConsumableEditedGhost.ConsumableNumber
                    .IsOriginalConsumable = ConsumableEditedGhost.IsOriginalConsumable
                    .IsOrderReasonRequired = ConsumableEditedGhost.IsOrderReasonRequired
                End If
                .GetConsumableGroupNumberTitle()
                procGetConsumableGroupData()
                procSetUpButtons()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen unit title, then lets the record look up the unit stamp in the dialog's
    ''' language and the title and description in the system language before the unit controls are
    ''' redrawn.
    ''' </summary>
    Private Sub cmbUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnit.SelectedIndexChanged
        If Not flagLoadingData Then
            With ConsumableEdited
                .UnitTitle = cmbUnit.Text
                .GetUnitItemStamp(flgLanguage)
                .GetUnitTitleDescription(frmZALVINIA.ZALVINIA.SystemLanguage)
                procGetConsumableUnitData()
            End With
        End If
    End Sub
    '***********************************************************************************************************
    '   FORM VALIDATION PROCEDURES
    '***********************************************************************************************************
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean
        ' Any non-empty error text left on the control by its Validating handler counts as
        ' invalid. The text is shown and focus returns to that control, so the user lands on the
        ' first failing field.
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function
    ''' <summary>
    ''' cancel_event is passed by value, so the caller's e.Cancel is left unchanged and focus is not
    ''' held. The result is recorded only as the error provider text that funIsInvalidField reads
    ''' later.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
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
    ''' IsNumeric runs first so that CSng only sees convertible text. "abc" and "-1" set the error,
    ''' while "0" and "12.50" clear it.
    ''' </summary>
    Private Sub procValidateTxtNumericZeroPlusDX(myTextBox As TextEdit, cancel_event As Boolean)
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        ElseIf CSng(myTextBox.Text) < 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Numeric values 0 and above only !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Same empty check as the text box version, for memo controls.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(myTextBox As MemoEdit, cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Sub procValidateCmbNoEmptyDX(myCmb As ComboBoxEdit, cancel_event As Boolean)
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
    ''' Flags the combo when its text equals the given forbidden value, for example a placeholder
    ''' entry.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(myCmb As ComboBoxEdit, Content As String, cancel_event As Boolean)
        If myCmb.Text = Content Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Improper selection !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    Private Sub txtConsumableTitle_Validating(sender As Object, e As CancelEventArgs) _
        Handles txtConsumableTitle.Validating
        ' An empty title leaves an error on txtConsumableTitle for funValidateControls to report.
        procValidateTxtNoEmptyDX(txtConsumableTitle, e.Cancel)
    End Sub
    ''' <summary>
    ''' One handler validates both unit and currency, since each only needs a non-empty selection.
    ''' </summary>
    Private Sub cmbCMB_Validating(sender As Object, e As CancelEventArgs) Handles cmbUnit.Validating, cmbCurrency.Validating
        Dim myCMB As ComboBoxEdit = CType(sender, ComboBoxEdit)
        procValidateCmbNoEmptyDX(myCMB, e.Cancel)
    End Sub
    Private Sub txtUnitPrice_Validating(sender As Object, e As CancelEventArgs) _
        Handles txtUnitPrice.Validating
        procValidateTxtNumericZeroPlusDX(txtUnitPrice, e.Cancel)
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '           FUNCTIONS
    '----------------------------------------------------------------------------------------------------------------
    Private Function funValidateControls() As Boolean
        ' Moving focus into each control and then to btnHelp raises that control's Validating
        ' event, so its error text is current even if the user never visited it. Checks run in the
        ' order title, unit, currency, price and stop at the first failure.
        txtConsumableTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtConsumableTitle) Then Return False
        cmbUnit.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbUnit) Then Return False
        cmbCurrency.Focus()
        btnHelp.Focus()
        If funIsInvalidField(cmbCurrency) Then Return False
        txtUnitPrice.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtUnitPrice) Then Return False
        Return True
    End Function
    '----------------------------------------------------------------------------------------------------------------
    '           BUTTONS
    '----------------------------------------------------------------------------------------------------------------
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The help page is opened either in the application's own help frame or in the system's
        ' default browser; any other viewer setting does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame refuses when no more help windows may be opened, and the user is
                ' told so instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim Help As frmHelp = New frmHelp
                    Help.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    Help.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Configured for on-line help but without an internet connection, the
                            ' help frame falls back to the local server copy of the same page.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                Help.HelpFilesLocation = "Local server"
                            Else
                                Help.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Help.HelpFile = "7100_ConsumablesNewEditDelete.html"
                                Case "Polish"
                                    Help.HelpFile = "7100_ConsumablesNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            Help.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    Help.HelpFile = "7100_ConsumablesNewEditDelete.html"
                                Case "Polish"
                                    Help.HelpFile = "7100_ConsumablesNewEditDeletePOL.html"
                            End Select
                    End Select
                    Help.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' In browser mode the on-line address is opened without a connectivity test; the
                ' local path is HelpDirectoryLocal joined directly to the file name.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/7100_ConsumablesNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine &
                                                              "/7100_ConsumablesNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7100_ConsumablesNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7100_ConsumablesNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Closing without a save leaves flagCanClose False, so FormClosing skips the update splash.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Outside View mode nothing is saved unless every validated control passes.
        If flagOpenMode <> "View" Then
            If funValidateControls() Then
                'CHANGES ACCEPTED RECORD OBJECT'S PROPERTIES FROM CONTROLS
                With ConsumableEdited
                    ' A new record gets its number when it is saved, before the control values are
                    ' copied into it.
                    If flagOpenMode = "New" Then .SetConsumableNumber()
                    .ConsumableTitle = txtConsumableTitle.Text
                    .Remarks = txtRemarks.Text
                    .UnitTitle = cmbUnit.Text
                    .GetUnitItemStamp(flgLanguage)
                    ' funValidateControls has already confirmed the price text is numeric and not
                    ' below zero.
                    .UnitPrice = CSng(txtUnitPrice.Text)
                    .UnitPriceCurrency = cmbCurrency.Text
                    .IsOriginalConsumable = chkIsOriginal.Checked
                    .IsOrderReasonRequired = chkIsOrderingReasonRequired.Checked

                    Select Case flagOpenMode
                        Case "New"
                            ' UpdateNew returning anything other than 1 is treated as failure,
                            ' reported as a duplicate number, and the dialog stays open for
                            ' correction.
                            If .UpdateNew(flgLanguage, True, "", "") <> 1 Then
                                XtraMessageBox.Show("Consumable not added. Number already exists.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                flagCanClose = True
                                Select Case flagOpenFrom
                                    Case "ConsumablesManager"
                                        ' The new ItemStamp is stored as the manager grid's
                                        ' selected key before RefreshData runs, so the refreshed
                                        ' grid can select the saved record. The Owner is cast to
                                        ' the form type named by flagOpenFrom.
                                        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = _
                                        .ItemStamp
                                        DirectCast(Me.Owner, frmConsumablesManager).RefreshData(
                                            frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey,
                                            flagOpenMode)
                                    Case "ROItemCONNewEdit"
                                        ' The owning dialog reloads its consumable list using the
                                        ' saved title.
                                        DirectCast(Me.Owner, dlgROItemCONNewEdit).RefreshCmbListConsumables(
                                            .ConsumableTitle)
                                    Case ""

                                End Select
                            End If

                        Case "Edit"
                            ' Edit follows the same pattern as New: only a return of 1 counts as
                            ' success and refreshes the manager grid.
                            If .UpdateEdit(flgLanguage, True, "", "") <> 1 Then
                                XtraMessageBox.Show("Consumable not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                flagCanClose = True
                                Select Case flagOpenFrom
                                    Case "ConsumablesManager"
                                        frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey = _
                                        .ItemStamp
                                        DirectCast(Me.Owner, frmConsumablesManager).RefreshData(
                                            frmZALVINIA.ZALVINIA.Frames("ConsumablesManager").ItemSelectedKeys("gridC").ItemKey,
                                            flagOpenMode)
                                    Case ""
                                End Select
                            End If
                    End Select
                End With
                ' flagCanClose is set only when the update returned 1, so a failed save keeps the
                ' dialog open. FormClosing then shows SplashUpdated after a successful save.
                If flagCanClose Then Me.Close()
            Else
                ' A failed validation keeps the dialog open with flagCanClose False, so a later
                ' Cancel closes it without the update splash.
                flagCanClose = False
            End If
        Else
            ' View mode saves nothing; FormClosing ignores View, so no splash is shown.
            flagCanClose = True
            Me.Close()
        End If

    End Sub

End Class
