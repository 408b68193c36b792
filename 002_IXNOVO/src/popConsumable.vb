' Shows one clsPOConsumable in a popup dialog for viewing, creating or editing, and writes the
' user's changes straight into the object passed to the constructor. The constructor stores that
' object, the open mode and a separate snapshot copy. Load then scales fonts for DPI, places the
' form, fills the unit and group combos from SQL Server, copies the object into the controls and
' sets which editors are read-only. While flagLoadingData is True the selection handlers do
' nothing, so filling the controls never edits the object. After load, a group change recomputes
' or restores the consumable number against the snapshot, and a unit change reloads the unit data.
' Validating handlers post messages to provErrEntry, which funIsInvalidField reports later.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient


Public Class popConsumable
    
    ''' <summary>
    ''' True from the constructor until the end of Load. Each SelectedIndexChanged handler exits
    ''' while it is set, so designer setup and combo filling never rewrite the consumable.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Public so the caller can set it. FormClosing reads it to choose between a plain close and a
    ''' close that first shows SplashUpdated.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String      'New, Edit, View
    ''' <summary>
    ''' When empty, both combo reload routines return at once and the combos keep whatever items the
    ''' designer gave them.
    ''' </summary>
    Private VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Screen position taken from the constructor and applied by SetFormLocation during Load.
    ''' </summary>
    Private X, Y As Integer
    ''' <summary>
    ''' ConsumableEdited is the caller's object, and every handler edits it directly.
    ''' ConsumableEditedGhost is a separate copy made in the constructor; it is used to put back the
    ''' starting number and flags when the user reselects the starting group.
    ''' </summary>
    Private ConsumableEdited, ConsumableEditedGhost As clsPOConsumable

    ''' <summary>
    ''' Only stores arguments and builds the snapshot. The controls are filled later in Load, after
    ''' the combos have their item lists.
    ''' </summary>
    Public Sub New(ByRef relConsumableEdited As clsPOConsumable, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String, ByVal nX As Integer, ByVal nY As Integer)

        ' Set before InitializeComponent so that any SelectedIndexChanged raised while the
        ' designer builds the controls is ignored.
        flagLoadingData = True
        
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        X = nX
        Y = nY

        flagCanClose = False

        VesselsConnectionString = relVesselsConnectionString

        ConsumableEdited = relConsumableEdited
        flagOpenMode = relOpenMode

        ' In Edit mode the snapshot is built from the stored item's stamp. In the other modes only
        ' the group number and the reason flag are carried over, so the snapshot's other values
        ' are whatever that clsPOConsumable constructor sets.
        If flagOpenMode = "Edit" Then
            ConsumableEditedGhost = New clsPOConsumable(ConsumableEdited.ItemStamp, VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
        Else
            ConsumableEditedGhost = New clsPOConsumable(ConsumableEdited.ConsumableGroupNumber, ConsumableEdited.IsOrderReasonRequired, VesselsConnectionString, frmZALVINIA.ZALVINIA.SystemLanguage)
        End If

        flagOpenFrom = relOpenFrom

    End Sub

    Private Sub popConsumable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim g As Graphics = Me.CreateGraphics

        ' At exactly 96 DPI the designer font sizes are kept. At any other DPI each listed font is
        ' multiplied by 100 / DpiX; for example, a 9 pt font at 144 DPI becomes 9 * 100 / 144 =
        ' 6.25 pt.
        If g.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow

        Else
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / g.DpiX))

            ' The group caption and the consumable number keep a bold style. The other fonts are
            ' rebuilt with only family and size, which gives the regular style.
            gboxGeneral.AppearanceCaption.Font = New Font(gboxGeneral.AppearanceCaption.Font.FontFamily, (gboxGeneral.AppearanceCaption.Font.Size * 100 / g.DpiX), FontStyle.Bold)

            txtConsumableNumber.Font = New Font(txtConsumableNumber.Font.FontFamily, (txtConsumableNumber.Font.Size * 100 / g.DpiX), FontStyle.Bold)
            txtConsumableTitle.Font = New Font(txtConsumableTitle.Font.FontFamily, (txtConsumableTitle.Font.Size * 100 / g.DpiX))
            cmbConsumableGroupNumber.Font = New Font(cmbConsumableGroupNumber.Font.FontFamily, (cmbConsumableGroupNumber.Font.Size * 100 / g.DpiX))
            cmbConsumableGroupTitle.Font = New Font(cmbConsumableGroupTitle.Font.FontFamily, (cmbConsumableGroupTitle.Font.Size * 100 / g.DpiX))
            cmbUnit.Font = New Font(cmbUnit.Font.FontFamily, (cmbUnit.Font.Size * 100 / g.DpiX))
            txtUnitDescription.Font = New Font(txtUnitDescription.Font.FontFamily, (txtUnitDescription.Font.Size * 100 / g.DpiX))
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, (txtRemarks.Font.Size * 100 / g.DpiX))
            txtUnitPrice.Font = New Font(txtUnitPrice.Font.FontFamily, (txtUnitPrice.Font.Size * 100 / g.DpiX))
            cmbCurrency.Font = New Font(cmbCurrency.Font.FontFamily, (cmbCurrency.Font.Size * 100 / g.DpiX))

            chkIsOriginal.Font = New Font(chkIsOriginal.Font.FontFamily, (chkIsOriginal.Font.Size * 100 / g.DpiX))
            chkIsOrderingReasonRequired.Font = New Font(chkIsOrderingReasonRequired.Font.FontFamily, (chkIsOrderingReasonRequired.Font.Size * 100 / g.DpiX))

            
            ' Both branches end with the same fixed tool-window border.
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        End If

        ' The Graphics object was created only to read DpiX and is released before the data work
        ' starts.
        g.Dispose()

        SetFormLocation(Me, X, Y)


        

        ' The order matters. The combo lists are filled before procGetConsumableData writes their
        ' Text, and the loading flag is cleared only after procSetUpButtons, so none of these
        ' writes reach the selection handlers.
        procReloadCmbUnits()
        procReloadCmbConsumablesGroups()

        procGetConsumableData()
        procSetUpButtons()

        ' From here on, combo selections write into ConsumableEdited.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Repaints frmZALVINIA whenever this dialog loses focus.
    ''' </summary>
    Private Sub popConsumable_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' e.Cancel is False on every path, so closing is never blocked here. In View mode nothing else
    ''' happens. Otherwise, the first close with flagCanClose False only sets the flag, while a
    ''' close with it already True shows SplashUpdated modally before the form goes.
    ''' </summary>
    Private Sub popConsumable_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not flagOpenMode = "View" Then
            If Not flagCanClose Then
                flagCanClose = True
                e.Cancel = False
                Exit Sub
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every field of ConsumableEdited into the controls, using the group and unit helpers
    ''' for their parts. The unit price is shown with two decimals, so 12.5 appears as 12.50, with
    ''' separators following the current culture.
    ''' </summary>
    Private Sub procGetConsumableData()
        Dim qConsumable As clsPOConsumable

        qConsumable = ConsumableEdited
        txtConsumableNumber.Text = qConsumable.ConsumableNumber
        txtConsumableTitle.Text = qConsumable.ConsumableTitle

        procGetConsumableGroupData()

        txtRemarks.Text = qConsumable.Remarks

        procGetConsumableUnitData()
        txtUnitPrice.Text = FormatNumber(qConsumable.UnitPrice, 2)
        cmbCurrency.Text = qConsumable.UnitPriceCurrency

        chkIsOriginal.Checked = qConsumable.IsOriginalConsumable
        chkIsOrderingReasonRequired.Checked = qConsumable.IsOrderReasonRequired

        qConsumable = Nothing
    End Sub

    ''' <summary>
    ''' Refreshes only the group combos and the two check boxes. The group-number handler uses this
    ''' in place of a full reload.
    ''' </summary>
    Private Sub procGetConsumableGroupData()
        Dim qConsumable As clsPOConsumable

        qConsumable = ConsumableEdited
        cmbConsumableGroupNumber.Text = qConsumable.ConsumableGroupNumber
        cmbConsumableGroupTitle.Text = qConsumable.ConsumableGroupTitle
        chkIsOriginal.Checked = qConsumable.IsOriginalConsumable
        chkIsOrderingReasonRequired.Checked = qConsumable.IsOrderReasonRequired

        qConsumable = Nothing
    End Sub

    ''' <summary>
    ''' Refreshes the unit combo and its description. The unit handler calls it after the unit
    ''' lookups.
    ''' </summary>
    Private Sub procGetConsumableUnitData()
        Dim qConsumable As clsPOConsumable

        qConsumable = ConsumableEdited
        cmbUnit.Text = qConsumable.UnitTitle
        txtUnitDescription.Text = qConsumable.UnitDescription

        qConsumable = Nothing
    End Sub

    ''' <summary>
    ''' Sets the caption, for example "Consumable: 0012 - [Edit]". It then applies a base layout in
    ''' which only the number box is read-only, and each mode below overrides that layout.
    ''' </summary>
    Private Sub procSetUpButtons()
        Me.Text = "Consumable: " & ConsumableEdited.ConsumableNumber & " - [" & flagOpenMode & "]"

        txtConsumableNumber.Properties.ReadOnly = True
        txtConsumableTitle.Properties.ReadOnly = False
        cmbConsumableGroupNumber.Properties.ReadOnly = False
        cmbConsumableGroupTitle.Properties.ReadOnly = False

        cmbUnit.Properties.ReadOnly = False
        txtUnitPrice.Properties.ReadOnly = False
        cmbCurrency.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False

        chkIsOriginal.Properties.ReadOnly = False
        chkIsOrderingReasonRequired.Properties.ReadOnly = False


        ' A mode other than these three keeps the base layout set above.
        Select Case flagOpenMode
            Case "New"
                ' Both New branches lock the number, the group combos and the original check box.
                ' When a number is already present, the reason check box stays editable and no
                ' access check runs. When the number is empty, the reason box is also locked, and
                ' the access lookups below may reopen it and the group combos.
                If Not ConsumableEdited.ConsumableNumber = "" Then
                    txtConsumableNumber.Properties.ReadOnly = True
                    txtConsumableTitle.Properties.ReadOnly = False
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

                    ' The group combos and the reason check box open only when GetAccessGranted
                    ' allows the given form/control key for the user's access level. In this
                    ' branch the reason check box is checked under its own key.
                    If cmbConsumableGroupTitle.Properties.ReadOnly = True Then
                        cmbConsumableGroupTitle.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                    End If

                    If cmbConsumableGroupNumber.Properties.ReadOnly = True Then
                        cmbConsumableGroupNumber.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                    End If

                    If chkIsOrderingReasonRequired.Properties.ReadOnly = True Then
                        chkIsOrderingReasonRequired.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "chkIsOrderingReasonRequired", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                    End If
                End If

            ' Edit locks the group combos and both check boxes, then lets GetAccessGranted reopen
            ' each one. Both group combos share the cmbConsumableGroup key, so they open or stay
            ' locked together.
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

                If cmbConsumableGroupTitle.Properties.ReadOnly = True Then
                    cmbConsumableGroupTitle.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                End If

                If cmbConsumableGroupNumber.Properties.ReadOnly = True Then
                    cmbConsumableGroupNumber.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "cmbConsumableGroup", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                End If

                ' chkIsOriginal has its own key, and among the three modes only Edit can reopen
                ' it.
                If chkIsOriginal.Properties.ReadOnly = True Then
                    chkIsOriginal.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "chkIsOriginal", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                End If

                If chkIsOrderingReasonRequired.Properties.ReadOnly = True Then
                    chkIsOrderingReasonRequired.Properties.ReadOnly = Not GetAccessGranted("dlgConsumableNewEdit", "chkIsOrderingReasonRequired", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)   'if no control for this form control
                End If

            ' View makes every editor read-only, with no access check.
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
    ''' Fills cmbUnit with a blank first entry, followed by each non-null unit title in alphabetical
    ''' order. On any error the message is shown and the list keeps whatever was added before the
    ''' failure.
    ''' </summary>
    Private Sub procReloadCmbUnits()
        Dim cnSQL As SqlClient.SqlConnection
        Dim cmSQL As SqlClient.SqlCommand
        Dim drSQL As SqlClient.SqlDataReader
        Dim qSQL, p As String

        If VesselsConnectionString = "" Then Exit Sub

        p = VesselsConnectionString
        cnSQL = New SqlClient.SqlConnection(p)

        qSQL = "SELECT MAU_UnitTitle FROM MAUnits ORDER BY MAU_UnitTitle ASC"

        cmSQL = New SqlClient.SqlCommand(qSQL, cnSQL)

        Try
            cnSQL.Open()
            drSQL = cmSQL.ExecuteReader()
            ' The list is cleared only after the reader has opened, so a failed connection or
            ' query leaves the previous items in place.
            cmbUnit.Properties.Items.Clear()
            cmbUnit.Properties.Items.Add("")
            Do While drSQL.Read
                If Not drSQL("MAU_UnitTitle") Is System.DBNull.Value Then cmbUnit.Properties.Items.Add(drSQL("MAU_UnitTitle").ToString)
            Loop

            drSQL.Close()

            cnSQL.Close()
        Catch exp As Exception
            cnSQL.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(exp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Fills both group combos from one query sorted by title, each list starting with a blank
    ''' entry. Each combo skips its own null values, so positions line up between the two lists only
    ''' while every row has both a number and a title.
    ''' </summary>
    Private Sub procReloadCmbConsumablesGroups()
        Dim cnSQL As SqlClient.SqlConnection
        Dim cmSQL As SqlClient.SqlCommand
        Dim drSQL As SqlClient.SqlDataReader
        Dim qSQL, p As String

        If VesselsConnectionString = "" Then Exit Sub

        p = VesselsConnectionString
        cnSQL = New SqlClient.SqlConnection(p)

        qSQL = "SELECT POG_GroupNumber, POG_GroupTitle FROM POConsumablesGroups ORDER BY POG_GroupTitle ASC"

        cmSQL = New SqlClient.SqlCommand(qSQL, cnSQL)

        Try
            cnSQL.Open()
            drSQL = cmSQL.ExecuteReader()
            cmbConsumableGroupTitle.Properties.Items.Clear()
            cmbConsumableGroupTitle.Properties.Items.Add("")
            cmbConsumableGroupNumber.Properties.Items.Clear()
            cmbConsumableGroupNumber.Properties.Items.Add("")
            Do While drSQL.Read
                If Not drSQL("POG_GroupTitle") Is System.DBNull.Value Then cmbConsumableGroupTitle.Properties.Items.Add(drSQL("POG_GroupTitle").ToString)
                If Not drSQL("POG_GroupNumber") Is System.DBNull.Value Then cmbConsumableGroupNumber.Properties.Items.Add(drSQL("POG_GroupNumber").ToString)
            Loop

            drSQL.Close()

            cnSQL.Close()
        Catch exp As Exception
            cnSQL.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(exp.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the user picks a group title. GetConsumableGroupNumberTitle then fills in the
    ''' matching group number, and the whole form and its read-only states are refreshed.
    ''' </summary>
    Private Sub cmbConsumableGroupTitle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConsumableGroupTitle.SelectedIndexChanged
        Dim qConsumable As clsPOConsumable

        If flagLoadingData = True Then Exit Sub

        qConsumable = ConsumableEdited

        qConsumable.ConsumableGroupTitle = cmbConsumableGroupTitle.Text

        ' A title that differs from the snapshot's gets a fresh number from SetConsumableNumber.
        ' Picking the snapshot's title again restores its number and reason flag, so switching
        ' from group A to B and back to A returns the original number.
        If qConsumable.ConsumableGroupTitle <> ConsumableEditedGhost.ConsumableGroupTitle Then
            qConsumable.SetConsumableNumber()
        Else
            qConsumable.ConsumableNumber = ConsumableEditedGhost.ConsumableNumber
            qConsumable.IsOrderReasonRequired = ConsumableEditedGhost.IsOrderReasonRequired
        End If

        qConsumable.GetConsumableGroupNumberTitle()

        procGetConsumableData()
        procSetUpButtons()

        qConsumable = Nothing
    End Sub

    ''' <summary>
    ''' Works like the title handler but is keyed on the group number. The number is passed to
    ''' SetConsumableNumber, and returning to the snapshot's number also restores the original flag.
    ''' </summary>
    Private Sub cmbConsumableGroupNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConsumableGroupNumber.SelectedIndexChanged
        Dim qConsumable As clsPOConsumable

        If flagLoadingData = True Then Exit Sub

        qConsumable = ConsumableEdited

        qConsumable.ConsumableGroupNumber = cmbConsumableGroupNumber.Text

        If qConsumable.ConsumableGroupNumber <> ConsumableEditedGhost.ConsumableGroupNumber Then
            qConsumable.SetConsumableNumber(qConsumable.ConsumableGroupNumber)
        Else
            qConsumable.ConsumableNumber = ConsumableEditedGhost.ConsumableNumber
            qConsumable.IsOriginalConsumable = ConsumableEditedGhost.IsOriginalConsumable
            qConsumable.IsOrderReasonRequired = ConsumableEditedGhost.IsOrderReasonRequired
        End If

        ' Fills in the other half of the group pair (title for this number). Only the group fields
        ' and check boxes are refreshed below, along with the number box.
        qConsumable.GetConsumableGroupNumberTitle()

        procGetConsumableGroupData()
        txtConsumableNumber.Text = qConsumable.ConsumableNumber
        procSetUpButtons()

        qConsumable = Nothing
    End Sub

    ''' <summary>
    ''' Stores the picked unit title, then looks up the unit's stamp and its title and description
    ''' in the system language before showing the unit fields again. Unlike the group handlers, it
    ''' leaves the read-only states alone.
    ''' </summary>
    Private Sub cmbUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUnit.SelectedIndexChanged
        Dim qConsumable As clsPOConsumable

        If flagLoadingData = True Then Exit Sub

        qConsumable = ConsumableEdited

        qConsumable.UnitTitle = cmbUnit.Text
        qConsumable.GetUnitItemStamp(frmZALVINIA.ZALVINIA.SystemLanguage)
        qConsumable.GetUnitTitleDescription(frmZALVINIA.ZALVINIA.SystemLanguage)

        procGetConsumableUnitData()
    End Sub

#Region "Data validation"

    ''' <summary>
    ''' Reports a field that its Validating handler marked. Any non-empty provErrEntry text for the
    ''' control counts as invalid: it is shown in a message box after the fixed prefix, focus moves
    ''' to the control, and True is returned. A control with no error returns False without a
    ''' message.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' cancel_event is passed by value, so assigning it here only picks the message and the
    ''' caller's e.Cancel keeps its value; the result lives only in provErrEntry. Empty text sets
    ''' the error, and anything else, even a single space, clears it.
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
    ''' Accepts text that IsNumeric takes and whose Single value is 0 or more. For example, "0" and
    ''' "12.50" clear the error, while "-1" and "abc" set it. Parsing follows the current culture.
    ''' </summary>
    Private Sub procValidateTxtNumericZeroPlusDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        Dim f As Single

        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        Else
            f = CSng(myTextBox.Text)
            If f < 0 Then
                cancel_event = True
            End If
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Numeric values 0 and above only !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub


    ''' <summary>
    ''' Same empty-text check as the text version, but for a MemoEdit.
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
    ''' Empty combo text sets the error, so the blank first entry added by the reload routines
    ''' counts as no choice.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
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
    ''' Sets the error when the combo text equals Content exactly; any other text clears it.
    ''' </summary>
    Private Sub procValidateCmbNoContentDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal Content As String, ByVal cancel_event As Boolean)
        If myCmb.Text = Content Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myCmb, "Improper selection !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

#End Region

#Region "Main menu"

#End Region

    ''' <summary>
    ''' Each Validating handler forwards to one of the checks above. The error text set there is
    ''' what funIsInvalidField finds later.
    ''' </summary>
    Private Sub txtConsumableTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConsumableTitle.Validating
        Dim myText As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)

        procValidateTxtNoEmptyDX(myText, e.Cancel)
    End Sub

    ''' <summary>
    ''' Currency and unit share this handler, and both require a non-blank choice.
    ''' </summary>
    Private Sub cmbCMB_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbCurrency.Validating, cmbUnit.Validating
        Dim myCMB As DevExpress.XtraEditors.ComboBoxEdit = CType(sender, DevExpress.XtraEditors.ComboBoxEdit)

        procValidateCmbNoEmptyDX(myCMB, e.Cancel)
    End Sub

    ''' <summary>
    ''' The unit price must parse as a number of at least zero.
    ''' </summary>
    Private Sub txtUnitPrice_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUnitPrice.Validating
        Dim myText As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)

        procValidateTxtNumericZeroPlusDX(myText, e.Cancel)
    End Sub

End Class
