''' <summary>
''' A modal dialog that shows one stock log transaction. In "Edit" mode the user can change its
''' date, quantity, invoice, remarks, deliverer and delivery place; in "View" mode the fields are
''' read-only. The constructor keeps the passed item and builds a second item from the same stamp
''' and connection string, which holds the pre-edit quantity and date after the shown item is
''' overwritten. Load scales fonts, fills the two address lookups, copies the record into the
''' controls, then locks controls by open mode and operation type. OK writes the edits and then
''' either records an opposite-direction entry for consumables or adjusts the component's stock;
''' only when two steps report success does it refresh the owner list and any open components
''' manager.
''' </summary>
Public Class dlgTransactionEditView

#Region "Data"

    ''' <summary>
    ''' Read by FormClosing, which never cancels the close: when False it is flipped to True and the
    ''' form closes quietly, and when True SplashUpdated is shown modally first. OK sets it True on
    ''' success and False on failure, so only a successful save shows the splash.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Stays True from before InitializeComponent until the last step of Load, which covers the
    ''' span in which the controls are filled from code.
    ''' </summary>
    Public flagLoadingData As Boolean = False

    ''' <summary>
    ''' Only "Edit" and "View" are handled in procSetUpButtons; any other value leaves every control
    ''' as the designer set it.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Holds the display text of cmbOperationType after procGetDataTransaction, so quantity limits
    ''' and invoice validation key on those English captions, for example "Delivery".
    ''' </summary>
    Public flagOperationType As String
    ''' <summary>
    ''' True only for the literal component number "Consumable". Such items get no clsMAComponent,
    ''' so Part stays Nothing, and OK writes a complementary log entry instead of changing stock.
    ''' </summary>
    Private flagIsConsumable As Boolean

    Private Vessel As clsVessel
    Private Part As clsMAComponent
    Private EditedLogTransactionItem As clsMALogTransactionItem
    ''' <summary>
    ''' Built from the same stamp before any edit is applied, so its Quantity and DateTime remain
    ''' the pre-edit values that OK needs after it overwrites EditedLogTransactionItem.
    ''' </summary>
    Private EditedLogTransactionItemGhost As clsMALogTransactionItem

#End Region

#Region "DEFINITION"

    ''' <summary>
    ''' The dialog needs the item before Load runs, because Load reads it through
    ''' procGetDataTransaction; the vessel supplies the connection strings and language.
    ''' </summary>
    Public Sub New(ByVal relEditedLogTransactionItem As clsMALogTransactionItem,
                   ByVal relVessel As clsVessel,
                   ByVal OpenMode As String)

        ' Ten wywo³anie jest wymagane przez projektanta.
        flagLoadingData = True
        InitializeComponent()
        ' Starts the date picker with no error text, so funIsInvalidField sees it as valid.
        provErrEntry.SetError(dtpOperationDate, "")

        ' Dodaj wszelkie inicjowania po wywo³aniu InitializeComponent().
        flagCanClose = False

        flagOpenMode = OpenMode

        ' objects
        Vessel = relVessel
        EditedLogTransactionItem = relEditedLogTransactionItem
        EditedLogTransactionItemGhost = New clsMALogTransactionItem(EditedLogTransactionItem.ItemStamp, Vessel.DatabaseConnectionString, False)

        ' This test matches the one in procGetDataTransaction, so Part is loaded exactly when this
        ' flag is False.
        If EditedLogTransactionItem.ComponentNumber = "Consumable" Then
            flagIsConsumable = True
        Else
            flagIsConsumable = False
        End If

        ' Only "Polish" and "English" set a culture; any other database language keeps the spell
        ' checker's designer culture.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim culture As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select

    End Sub

#End Region

#Region "FORM"

    ''' <summary>
    ''' Refreshes frmZALVINIA whenever this dialog loses focus.
    ''' </summary>
    Private Sub dlgTransactionEditView_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the size after the form has actually closed, then reports the close to ManageFrame
    ''' under the key "TRANDLG" plus the vessel's stamp.
    ''' </summary>
    Private Sub dlgTransactionEditView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TRANDLG" & Vessel.ItemStamp, 1, "Edit")
    End Sub

    ''' <summary>
    ''' Both branches allow the close. The flag only decides whether the update splash is shown
    ''' first, and it is left True afterwards.
    ''' </summary>
    Private Sub dlgTransactionEditView_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgTransactionEditView_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim CurrentGraphicUnit As System.Drawing.Graphics = Me.CreateGraphics

        ' At 96 DPI the designer fonts are kept and only the quantity is made bold. At any other
        ' DPI every listed font is scaled by 100/DpiX; for example, at 120 DPI a 9 pt font becomes
        ' 9*100/120 = 7.5 pt.
        If CurrentGraphicUnit.DpiX = 96 Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.spinQuantity.Font = New Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size, FontStyle.Bold)

        Else

            Me.Font = New Font(Font.FontFamily, Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / CurrentGraphicUnit.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.cbtTransactionLog.Font = New Font(Me.cbtTransactionLog.Font.FontFamily, Me.cbtTransactionLog.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtlblComponentNumber.Font = New Font(Me.txtlblComponentNumber.Font.FontFamily, Me.txtlblComponentNumber.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtlblCatalogueNumber.Font = New Font(Me.txtlblCatalogueNumber.Font.FontFamily, Me.txtlblCatalogueNumber.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtlblCodeNumber.Font = New Font(Me.txtlblCodeNumber.Font.FontFamily, Me.txtlblCodeNumber.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtlblOwnerNumber.Font = New Font(Me.txtlblOwnerNumber.Font.FontFamily, Me.txtlblOwnerNumber.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.memoComponentTitleUni.Font = New Font(Me.memoComponentTitleUni.Font.FontFamily, Me.memoComponentTitleUni.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtlblRequisitionOrder.Font = New Font(Me.txtlblRequisitionOrder.Font.FontFamily, Me.txtlblRequisitionOrder.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.dtpOperationDate.Font = New Font(Me.dtpOperationDate.Font.FontFamily, Me.dtpOperationDate.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.cmbOperationType.Font = New Font(Me.cmbOperationType.Font.FontFamily, Me.cmbOperationType.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.spinQuantity.Font = New Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size * 100 / CurrentGraphicUnit.DpiX, FontStyle.Bold)
            Me.txtlblUnit.Font = New Font(Me.txtlblUnit.Font.FontFamily, Me.txtlblUnit.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtInvoice.Font = New Font(Me.txtInvoice.Font.FontFamily, Me.txtInvoice.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.memoRemarks.Font = New Font(Me.memoRemarks.Font.FontFamily, Me.memoRemarks.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.cmbgridDeliverer.Font = New Font(Me.cmbgridDeliverer.Font.FontFamily, Me.cmbgridDeliverer.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.cmbgridDeliveryPlace.Font = New Font(Me.cmbgridDeliveryPlace.Font.FontFamily, Me.cmbgridDeliveryPlace.Font.Size * 100 / CurrentGraphicUnit.DpiX)
            Me.txtUser.Font = New Font(Me.txtUser.Font.FontFamily, Me.txtUser.Font.Size * 100 / CurrentGraphicUnit.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        End If

        ' The Graphics object was needed only to read DpiX.
        CurrentGraphicUnit.Dispose()

        ' Set the size of the form
        ' ------------------------
        GetFormSize(Me, True)

        ' Load data
        ' ---------------------
        procRefreshCmbDeliverer()
        ' Both lookups get their data sources before procGetDataTransaction assigns their
        ' EditValue from the record.
        procRefreshCmbDeliveryPlace()
        ' Must run before procSetUpButtons, which reads flagOperationType and, for stock-out
        ' cases, Part, both set here.
        procGetDataTransaction()

        ' Setup form buttons
        ' ------------------
        procSetUpButtons()

        flagLoadingData = False

    End Sub

#End Region

#Region "PROCEDURE"

    ' Get data
    ' --------------------
    Private Sub procRefreshCmbDeliverer()

        ' Each call creates a new vendor list from the database and replaces the lookup's previous
        ' data source.
        Dim clsAddressList As New clsMAAddressList("Vendor", Vessel.DatabaseConnectionString)
        cmbgridDeliverer.Properties.DataSource = clsAddressList

        cmbgridDeliverer.Refresh()

    End Sub
    Private Sub procRefreshCmbDeliveryPlace()

        ' Same pattern as the deliverer lookup, but loading delivery addresses.
        Dim clsAddressList As New clsMAAddressList("DeliveryAddress", Vessel.DatabaseConnectionString)
        cmbgridDeliveryPlace.Properties.DataSource = clsAddressList

        cmbgridDeliveryPlace.Refresh()

    End Sub
    ''' <summary>
    ''' Copies the record into the controls and sets Part and flagOperationType as side effects,
    ''' which later steps depend on.
    ''' </summary>
    Private Sub procGetDataTransaction()

        With EditedLogTransactionItem

            txtlblComponentNumber.Text = .ComponentNumber
            txtlblCodeNumber.Text = .CodeNumber
            memoComponentTitleUni.Text = .ComponentTitle

            If .ComponentNumber <> "Consumable" Then

                ' Loaded only for non-consumables; besides filling the catalogue and owner
                ' numbers, it supplies InStock for the quantity limit and for the stock update in
                ' OK.
                Part = New clsMAComponent(.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, True, True)
                txtlblCatalogueNumber.Text = Part.CatalogNumber
                txtlblOwnerNumber.Text = Part.OwnerCodeNumber

            End If

            txtlblRequisitionOrder.Text = .RequisitionOrder
            dtpOperationDate.DateTime = .DateTime

            ' Operation type
            Select Case .Operation
                ' Operation "C" is a stock-out and "D" a delivery. Any other code leaves the combo
                ' unchanged, so flagOperationType would carry whatever text the combo already had.
                Case "C"
                    cmbOperationType.EditValue = "Out of stock"
                Case "D"
                    cmbOperationType.EditValue = "Delivery"
            End Select
            ' Inventarisation and transfer override the basic caption. When both flags are True,
            ' the transfer caption wins because it is assigned last.
            If .IsInventarisation = True Then
                Select Case .Operation
                    Case "C"
                        cmbOperationType.EditValue = "Out of stock - inventarisation"
                    Case "D"
                        cmbOperationType.EditValue = "Return to stock - inventarisation"
                End Select
            End If
            If .IsTransfer = True Then
                Select Case .Operation
                    Case "C"
                        cmbOperationType.EditValue = "Out of stock - transfer"
                    Case "D"
                        cmbOperationType.EditValue = "Return to stock - transfer"
                End Select
            End If
            ' Read from the combo's text rather than the record, so every later check compares
            ' against these caption strings.
            flagOperationType = cmbOperationType.Text
            spinQuantity.Value = .Quantity
            txtlblUnit.Text = .Unit
            txtInvoice.Text = .Invoice
            memoRemarks.Text = .Remarks

            ' The lookups are set by the stored names; OK later writes back their Text, not their
            ' EditValue.
            cmbgridDeliverer.EditValue = .DelivererName
            cmbgridDeliveryPlace.EditValue = .OperationPlace

            txtUser.Text = .LogUserName

        End With

    End Sub

    ' Setup buttons
    ' --------------------
    Private Sub procSetUpButtons()

        ' Runs after the data is shown, because the limits depend on the record's quantity,
        ' Part.InStock and the operation caption.
        Select Case flagOpenMode

            Case "Edit"

                ' The operation type is never editable, even in Edit mode; only the detail fields
                ' are.
                cmbOperationType.Properties.ReadOnly = True

                ' quantity
                Select Case flagOperationType
                    ' A delivery has no stock-based ceiling, only a fixed upper bound.
                    Case "Delivery"
                        spinQuantity.Properties.MaxValue = 999999
                        '               - title
                        If flagIsConsumable = True Then
                            gboxOperationDetails.CaptionImage = imlIML.Images(5) 'Consumables_16
                        Else
                            gboxOperationDetails.CaptionImage = imlIML.Images(6) 'Tools_32
                        End If
                    Case "Out of stock"
                        If flagIsConsumable = False Then
                            ' The quantity this transaction already took out counts as available
                            ' again. For example, a stock-out of 5 with 3 left in stock allows up
                            ' to 8.
                            spinQuantity.Properties.MaxValue = EditedLogTransactionItem.Quantity + Part.InStock
                        End If
                        '               - title
                        If flagIsConsumable = True Then
                            gboxOperationDetails.CaptionImage = imlIML.Images(5) 'Consumables_16
                        Else
                            gboxOperationDetails.CaptionImage = imlIML.Images(3) 'OutOfStock_16
                        End If
                    ' Uses the same ceiling as a plain stock-out. Transfer captions match no case
                    ' here, so they keep the designer limits and caption image.
                    Case "Out of stock - inventarisation"
                        spinQuantity.Properties.MaxValue = EditedLogTransactionItem.Quantity + Part.InStock
                        '       - title
                        gboxOperationDetails.CaptionImage = imlIML.Images(4) 'InventarisationOperation_16
                    Case "Return to stock - inventarisation"
                        spinQuantity.Properties.MaxValue = 999999
                        '       - title
                        gboxOperationDetails.CaptionImage = imlIML.Images(4) 'InventarisationOperation_16

                End Select

                ' The edited date cannot be later than today.
                dtpOperationDate.Properties.MaxValue = Date.Today

            ' Button index 1 is the clear button that the ButtonClick handlers act on, so it is
            ' disabled along with read-only editing.
            Case "View"
                cmbOperationType.Properties.ReadOnly = True
                dtpOperationDate.Properties.ReadOnly = True
                spinQuantity.Properties.ReadOnly = True
                txtInvoice.Properties.ReadOnly = True
                memoRemarks.Properties.ReadOnly = True
                cmbgridDeliverer.Properties.ReadOnly = True
                cmbgridDeliverer.Properties.Buttons(1).Enabled = False
                cmbgridDeliveryPlace.Properties.ReadOnly = True
                cmbgridDeliveryPlace.Properties.Buttons(1).Enabled = False

        End Select

    End Sub

    ' Validating
    ' ----------------------
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        ' Uses the error provider text as the validity flag. Any non-empty text shows it to the
        ' user, moves focus to the control and reports the field as invalid.
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()

            Return True

        End If

        Return False

    End Function
    ''' <summary>
    ''' Flags text shorter than 4 characters or made only of spaces: "ab" and "    " fail, "AB12"
    ''' passes. The result is carried by the error text on provErrEntry, which funIsInvalidField
    ''' reads.
    ''' </summary>
    Private Sub procValidateTxtLenghtDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length < 4 Then
            cancel_event = True
        Else

            Dim spaceCounter As Integer = 0

            For i = 0 To myTextBox.Text.Length - 1
                If myTextBox.Text.Substring(i, 1) = " " Then
                    spaceCounter = spaceCounter + 1
                End If
            Next

            ' The text is all spaces exactly when every character counted was a space.
            If spaceCounter = myTextBox.Text.Length Then
                cancel_event = True
            End If

        End If

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Improper entry !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub
    Private Sub txtInvoice_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtInvoice.Validating
        ' Only deliveries require an invoice; for other operation types no error is set, so the
        ' field may be blank.
        If flagOperationType = "Delivery" Then
            procValidateTxtLenghtDX(txtInvoice, e.Cancel)
        End If
    End Sub

    Private Function funValidateControls() As Boolean

        ' Moving focus into txtInvoice and then away to btnHelp raises txtInvoice's Validating
        ' event, so the error text is current before it is checked.
        txtInvoice.Focus()
        btnHelp.Focus()

        If funIsInvalidField(txtInvoice) Then
            Return False
        End If

        Return True

    End Function

#End Region

#Region "EVENT"

    Private Sub cmbgridDeliverer_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridDeliverer.ButtonClick

        ' Index 1 is the clear button; the empty EditValue is what OK then saves as the deliverer
        ' text.
        If e.Button.Index = 1 Then
            cmbgridDeliverer.EditValue = ""
        End If

    End Sub
    Private Sub cmbgridDeliveryPlace_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridDeliveryPlace.ButtonClick

        If e.Button.Index = 1 Then
            cmbgridDeliveryPlace.EditValue = ""
        End If

    End Sub

    ' HELP
    ' -------------------------------
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click

        ' The viewer setting chooses between the internal help form and the system browser. The
        ' file name then depends on HelpLanguage, and a language other than English or Polish sets
        ' no file.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' ManageFrame returns False when no further help window may be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim HelpForm As New frmHelp

                    HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Case "On-line"
                            ' An on-line setting falls back to the local server whenever the
                            ' connection test fails.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then

                                HelpForm.HelpFilesLocation = "Local server"
                            Else
                                HelpForm.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "9190_LogTransactionsEditDelete.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "9190_LogTransactionsEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            HelpForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "9190_LogTransactionsEditDelete.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "9190_LogTransactionsEditDeletePOL.html"
                            End Select
                    End Select

                    HelpForm.Show()

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Process.Start hands the built address to the system's default
                                ' handler.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9190_LogTransactionsEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9190_LogTransactionsEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9190_LogTransactionsEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9190_LogTransactionsEditDeletePOL.html")
                        End Select

                End Select

        End Select

    End Sub

    ' CONTROL - OK
    ' -------------------------------
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose is normally False here, so FormClosing closes without the update splash.
        Me.Close()
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' The save succeeds only when this reaches exactly 2: one for the log update, plus one for
        ' either the complementary entry or the stock step.
        Dim SuccessCounter As Integer = 0

        ' Same object as EditedLogTransactionItem, so the edits below change the item the caller
        ' passed in; the ghost keeps the old values.
        Dim UpdateLogTransactionItem As clsMALogTransactionItem = EditedLogTransactionItem

        If funValidateControls() = False Then Exit Sub

        With UpdateLogTransactionItem

            ' Only the date part is kept; the time of day is dropped.
            .DateTime = dtpOperationDate.DateTime.Date
            ' The spin value is rounded to a whole number for the stored quantity.
            .Quantity = Convert.ToInt32(spinQuantity.Value)
            .Invoice = txtInvoice.Text
            .Remarks = memoRemarks.Text
            .DelivererName = cmbgridDeliverer.Text
            .OperationPlace = cmbgridDeliveryPlace.Text

            ' Update log table
            SuccessCounter = .UpdateEdit(False, "")

            ' Update Log table (create the same deletion transaction)
            ' -------------------------------------------------------
            If flagIsConsumable = True Then

                ' Edited.Log
                ' ----------------------
                If .Operation = "C" Then

                    Dim ComplementaryLogTransactionItem As clsMALogTransactionItem
                    ' A stock-out of a consumable is paired with a "D" entry. It is built with the
                    ' ghost's pre-edit date, because the item's own DateTime was already
                    ' overwritten, and then given the new date and quantity.
                    ComplementaryLogTransactionItem = New clsMALogTransactionItem(.RequisitionOrder, EditedLogTransactionItemGhost.DateTime, .ComponentNumber, .ComponentTitle, "D", Vessel.DatabaseConnectionString, False)
                    ComplementaryLogTransactionItem.DateTime = .DateTime
                    ComplementaryLogTransactionItem.Quantity = .Quantity
                    ' Update Edited.Log table 
                    SuccessCounter = SuccessCounter + ComplementaryLogTransactionItem.UpdateEdit(False, "")

                End If
                If .Operation = "D" Then

                    Dim ComplementaryLogTransactionItem As clsMALogTransactionItem
                    ' Mirror of the case above: a consumable delivery is paired with a "C" entry.
                    ' A consumable with any other operation code adds nothing, so the save reports
                    ' failure.
                    ComplementaryLogTransactionItem = New clsMALogTransactionItem(.RequisitionOrder, EditedLogTransactionItemGhost.DateTime, .ComponentNumber, .ComponentTitle, "C", Vessel.DatabaseConnectionString, False)
                    ComplementaryLogTransactionItem.DateTime = .DateTime
                    ComplementaryLogTransactionItem.Quantity = .Quantity
                    ' Update Edited.Log table 
                    SuccessCounter = SuccessCounter + ComplementaryLogTransactionItem.UpdateEdit(False, "")

                End If

            Else

                ' Update Edited.Component table
                ' -----------------------------------------
                If EditedLogTransactionItemGhost.Quantity <> .Quantity Then

                    If .Operation = "C" Then
                        Part.InStock = Part.InStock + (EditedLogTransactionItemGhost.Quantity - .Quantity)
                    End If
                    If .Operation = "D" Then
                        Part.InStock = Part.InStock - (EditedLogTransactionItemGhost.Quantity - .Quantity)
                    End If

                    ' Update the component table
                    SuccessCounter = SuccessCounter + Part.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                Else
                    ' An unchanged quantity counts as the second success without writing the
                    ' component table.
                    SuccessCounter = SuccessCounter + 1
                End If

            End If

        End With

        If SuccessCounter = 2 Then

            ' Update Log table - records list refreshing
            ' ------------------------------------------
            CType(Me.Owner, frmLogTransactions).RefreshData(UpdateLogTransactionItem.ItemStamp, "Edit")
            CType(Me.Owner, frmLogTransactions).RemoteSelectTransaction(UpdateLogTransactionItem.ItemStamp)

            If flagIsConsumable = False Then
                ' Update/refresh the dependent form "frmComponentsManager"
                ' --------------------------------------------------------
                For i = 0 To System.Windows.Forms.Application.OpenForms.Count - 1
                    ' A components manager is found by its caption, the vessel name plus " -
                    ' components manager". Only the first match is refreshed, and its tree keeps
                    ' its current selection.
                    If System.Windows.Forms.Application.OpenForms.Item(i).Text = Vessel.VesselName & " - components manager" Then
                        CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).RefreshDataParts(Part.ItemStamp, "Edit")
                        CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).RefreshComponentsTree(CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                        CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).GetDataComponentSingle(False)
                        CType(System.Windows.Forms.Application.OpenForms.Item(i), frmComponentsManager).RefreshDataRequisitionOrders(UpdateLogTransactionItem.RequisitionOrder, "Edit")
                        Exit For
                    End If
                Next i
            End If

            ' Set so FormClosing shows the update splash before closing.
            flagCanClose = True
            Me.Close()

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Transaction NOT succesfully updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After the failure message the dialog still closes, without the splash.
            flagCanClose = False
            Me.Close()

        End If

    End Sub

    ' Transaction changes log window
    ' ------------------------------
    Private Sub cbtTransactionLog_Click(sender As System.Object, e As System.EventArgs) Handles cbtTransactionLog.Click

        ' The result is kept, but the frame entry for "LOGCOM" plus the vessel's stamp is read
        ' below either way.
        Dim Value As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", "LOGCOM" & Vessel.ItemStamp, 1, "View")

        ' On the first open instance with no saved selection, a default "gridLC" key is seeded for
        ' the log window.
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).OpenedInstances = 1 AndAlso
           frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
            frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New clsItemSelectedKey("gridLC", "", False))
        End If

        If Value Then
            ' The log window receives this transaction's stamp and is owned by this dialog.
            Dim LogComponentsForm As New frmLogComponents(Vessel, EditedLogTransactionItem.ItemStamp)
            LogComponentsForm.Show(Me)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

End Class
