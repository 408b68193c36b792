' Records the receipt of one requisition order item. The constructor stores the item, the vessel
' and the earliest allowed receive date. Load binds the deliverer and delivery place lists and
' fills the fields from the item. OK checks the invoice, the date and the quantity, then calls
' ReceiveItem on the item. On success it refreshes the owning requisition order dialog and, for
' parts, an open components manager window before closing. The OK handler and FormClosing share
' flagCanClose, which decides whether the update splash appears on close.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Public Class dlgReceiveROItemNew
    ''' <summary>
    ''' Set True by cbtOK_Click only after a successful receive; FormClosing reads it to choose
    ''' between a plain close and showing SplashUpdated first.
    ''' </summary>
    Public flagCanClose As Boolean = False
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' Holds "Consumable" or "Part"; only "Part" makes a successful receive refresh an open
    ''' components manager window.
    ''' </summary>
    Dim flagItemMode As String = ""
    ''' <summary>
    ''' Lower bound for the receive date; funValidateControls rejects earlier dates.
    ''' </summary>
    Private datMinDate As Date
    Private Vessel As clsVessel
    ''' <summary>
    ''' The caller's item object itself; ReceiveItem is called on it and its quantities drive the
    ''' default and the over-quantity check.
    ''' </summary>
    Private RORequisitionOrderItemEdited As clsRORequisitionOrderItem
    ''' <summary>
    ''' The item and vessel are dereferenced right away, so neither may be Nothing.
    ''' </summary>
    Public Sub New(ByRef relRequisitionOrderItem As clsRORequisitionOrderItem, relVessel As clsVessel, relMinDate As Date)
        ' This call is required by the designer.
        flagLoadingData = True
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        Vessel = relVessel
        RORequisitionOrderItemEdited = relRequisitionOrderItem
        datMinDate = relMinDate
        ' Any component number other than the exact text "Consumable" is treated as a part.
        If RORequisitionOrderItemEdited.ComponentNumber = "Consumable" Then
            flagItemMode = "Consumable"
        Else
            flagItemMode = "Part"
        End If
        ' Only Polish and English set a spellchecker culture; any other DBLanguage keeps the
        ' culture set in the designer.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim customCulture As New Globalization.CultureInfo("pl-PL")
                With Me.spellcheckerPOL
                    .Culture = customCulture
                End With
            Case "English"
                Dim customCulture As New Globalization.CultureInfo("en-US")
                With Me.spellcheckerPOL
                    .Culture = customCulture
                End With
        End Select
    End Sub

    Private Sub dlgReceiveROItemNew_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    Private Sub dlgReceiveROItemNew_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        ' Reports the close to the main window's ManageFrame under the key "ROIRDLG".
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "ROIRDLG", 1, "New")
    End Sub

    Private Sub dlgReceiveROItemNew_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Neither branch cancels the close. When the flag is False (Cancel, or a failed receive)
        ' the form just closes. When it is True (a successful receive) SplashUpdated is shown
        ' modally before closing.
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgReceiveROItemNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim formGraphics As System.Drawing.Graphics = Me.CreateGraphics()
        ' At 96 DPI the designer fonts stay as they are and only the quantity is made bold; at any
        ' other DPI every listed font is rescaled.
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.spinQuantity.Font = New System.Drawing.Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size, System.Drawing.FontStyle.Bold)
        Else
            ' Each font size is multiplied by 100 / DpiX. For example, at 120 DPI a 9 pt font
            ' becomes 7.5 pt, and at 144 DPI it becomes 6.25 pt.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / formGraphics.DpiX, System.Drawing.FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            Me.txtComponentNumber.Font = New System.Drawing.Font(Me.txtComponentNumber.Font.FontFamily, Me.txtComponentNumber.Font.Size * 100 / formGraphics.DpiX)
            Me.txtCodeNumber.Font = New System.Drawing.Font(Me.txtCodeNumber.Font.FontFamily, Me.txtCodeNumber.Font.Size * 100 / formGraphics.DpiX)
            Me.memoComponentTitleUni.Font = New System.Drawing.Font(Me.memoComponentTitleUni.Font.FontFamily, Me.memoComponentTitleUni.Font.Size * 100 / formGraphics.DpiX)
            Me.dtpDeliveryDate.Font = New System.Drawing.Font(Me.dtpDeliveryDate.Font.FontFamily, Me.dtpDeliveryDate.Font.Size * 100 / formGraphics.DpiX)
            Me.txtInvoice.Font = New System.Drawing.Font(Me.txtInvoice.Font.FontFamily, Me.txtInvoice.Font.Size * 100 / formGraphics.DpiX)
            Me.txtlblRequisitionOrderNumber.Font = New System.Drawing.Font(Me.txtlblRequisitionOrderNumber.Font.FontFamily, Me.txtlblRequisitionOrderNumber.Font.Size * 100 / formGraphics.DpiX)
            Me.spinQuantity.Font = New System.Drawing.Font(Me.spinQuantity.Font.FontFamily, Me.spinQuantity.Font.Size * 100 / formGraphics.DpiX, System.Drawing.FontStyle.Bold)
            Me.txtlblUnit.Font = New System.Drawing.Font(Me.txtlblUnit.Font.FontFamily, Me.txtlblUnit.Font.Size * 100 / formGraphics.DpiX)
            Me.memtxtRemarks.Font = New System.Drawing.Font(Me.memtxtRemarks.Font.FontFamily, Me.memtxtRemarks.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbgridDeliverer.Font = New System.Drawing.Font(Me.cmbgridDeliverer.Font.FontFamily, Me.cmbgridDeliverer.Font.Size * 100 / formGraphics.DpiX)
            Me.cmbgridDeliveryPlace.Font = New System.Drawing.Font(Me.cmbgridDeliveryPlace.Font.FontFamily, Me.cmbgridDeliveryPlace.Font.Size * 100 / formGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        formGraphics.Dispose()
        ' Paired with SaveFormSize in FormClosed.
        GetFormSize(Me, True)
        ' The lookup lists are bound before procGetDataItem fills the fields, and flagLoadingData
        ' is cleared only after every step has run.
        procRefreshCmbDeliverer()
        procRefreshCmbDeliveryPlace()
        procGetDataItem()
        procSetUpButtons()
        flagLoadingData = False
    End Sub
    Private Sub procRefreshCmbDeliverer()
        ' Loads the "Vendor" address list from the vessel's database and binds it as the deliverer
        ' lookup source.
        Dim MAAddressList As clsMAAddressList = New clsMAAddressList("Vendor", Vessel.DatabaseConnectionString)
        Me.cmbgridDeliverer.Properties.DataSource = MAAddressList
        Me.cmbgridDeliverer.Refresh()
    End Sub
    Private Sub procRefreshCmbDeliveryPlace()
        ' Same as the deliverer list, but with "DeliveryAddress" entries.
        Dim MAAddressList As clsMAAddressList = New clsMAAddressList("DeliveryAddress", Vessel.DatabaseConnectionString)
        Me.cmbgridDeliveryPlace.Properties.DataSource = MAAddressList
        Me.cmbgridDeliveryPlace.Refresh()
    End Sub

    Private Sub procGetDataItem()
        With (RORequisitionOrderItemEdited)
            txtComponentNumber.Text = .ComponentNumber
            txtCodeNumber.Text = .CodeNumber
            memoComponentTitleUni.Text = .ComponentTitle
            ' Defaults to today, which passes the upper date check in funValidateControls.
            dtpDeliveryDate.DateTime = Date.Today.Date
            txtlblRequisitionOrderNumber.Text = .RequisitionOrderNumber
            ' Suggests the outstanding quantity, for example 10 expected and 7 received gives 3.
            ' When nothing is outstanding (0 or less) the spin editor keeps its existing value.
            If .QuantityExpected - .QuantityReceived >= 1 Then spinQuantity.EditValue = .QuantityExpected - .QuantityReceived

            txtlblUnit.Text = .UnitTitle
        End With
    End Sub
    Private Sub procSetUpButtons()
    End Sub
    ''' <summary>
    ''' Reports an error only if the error provider already holds text for the control. It then
    ''' shows that text, moves focus to the control and returns True.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As System.Windows.Forms.Control) As Boolean
        Dim ErrString As String = provErrEntry.GetError(ValidatedControl)
        ' The Integer length converts to Boolean, so any non-empty error string counts as invalid.
        If ErrString.Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' cancel_event is passed ByVal, so setting it here does not reach the caller's event args. The
    ''' result is recorded only as error text on provErrEntry, which funIsInvalidField later reads.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        Dim strErrMsg As String
        'Empty not allowed
        If myTextBox.Text.Length = 0 Then
            ' Empty text forces the error path even when the caller passed False.
            cancel_event = True
        End If
        If cancel_event Then
            strErrMsg = "Empty field not alowed !"
            provErrEntry.SetError(myTextBox, strErrMsg)
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' Runs the empty check each time focus leaves the invoice box.
    ''' </summary>
    Private Sub txtInvoice_Validating(sender As Object, e As CancelEventArgs) Handles txtInvoice.Validating
        procValidateTxtNoEmptyDX(txtInvoice, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus into the invoice box and then onto the help button makes txtInvoice's
        ' Validating run. This sets or clears its error text even if the user never touched the
        ' box.
        txtInvoice.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtInvoice) Then
            Return False
        ElseIf dtpDeliveryDate.DateTime.Date < datMinDate Then
            XtraMessageBox.Show("Improper receive date", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        ElseIf dtpDeliveryDate.DateTime.Date > Date.Today Then
            XtraMessageBox.Show("Improper receive date", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the receive help page either in the built-in help form or in the default browser,
    ''' depending on the main window's settings.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The help form opens only if ManageFrame allows another window; otherwise the
                ' user is told no more can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim myHelpForm As New frmHelp
                    myHelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myHelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is chosen but the connection test fails, the help
                            ' form falls back to the local server location.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                myHelpForm.HelpFilesLocation = "Local server"
                            Else
                                myHelpForm.HelpFilesLocation = "On-line"
                            End If
                            ' Only English and Polish pick a help file; any other help language
                            ' leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelpForm.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case "Polish"
                                    myHelpForm.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select
                        Case "Local server"
                            myHelpForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelpForm.HelpFile = "10300_RequisitionOrderReceive.html"
                                Case "Polish"
                                    myHelpForm.HelpFile = "10300_RequisitionOrderReceivePOL.html"
                            End Select
                    End Select
                    myHelpForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode the page is started through the shell with no window limit check.
            ' Unknown locations or languages open nothing.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10300_RequisitionOrderReceive.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/10300_RequisitionOrderReceivePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10300_RequisitionOrderReceive.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "10300_RequisitionOrderReceivePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        ' Despite its name, this flag is True when receiving may go ahead. It starts as the
        ' validation result and is then narrowed by the quantity check.
        Dim flagInvalidData As Boolean = True
        Dim RORequisitionOrderItem As clsRORequisitionOrderItem = RORequisitionOrderItemEdited
        flagInvalidData = funValidateControls()
        If flagInvalidData Then
            ' The quantity is compared with the outstanding amount, not the full order. For
            ' example, with 10 expected and 7 received, entering 5 exceeds 3 and asks for
            ' confirmation, while entering 3 passes silently.
            If CInt(spinQuantity.EditValue) > (RORequisitionOrderItem.QuantityExpected - RORequisitionOrderItem.QuantityReceived) Then
                Dim msg As String
                ' The message shows the full ordered quantity, such as 10, not the outstanding 3.
                msg = "Quantity to receive: " & (spinQuantity.EditValue).ToString & " is greater than ordered: " & (RORequisitionOrderItem.QuantityExpected).ToString & ". Receive?"
                Dim ANSWER As Integer
                ANSWER = XtraMessageBox.Show(msg, "", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ANSWER = DialogResult.Yes Then
                    flagInvalidData = True
                Else
                    flagInvalidData = False
                End If
            Else
                flagInvalidData = True
            End If
        End If
        If flagInvalidData Then
            ' Only a return value of exactly 1 is treated as success. Any other value takes the
            ' failure branch.
            Dim ItemReceived As Integer = RORequisitionOrderItem.ReceiveItem(CInt(spinQuantity.EditValue), cmbgridDeliverer.Text, txtInvoice.Text, cmbgridDeliveryPlace.Text, memtxtRemarks.Text, dtpDeliveryDate.DateTime.Date)
            If ItemReceived = 1 Then
                ' The owner must be a dlgRequisitionOrderNewEdit, or each CType throws
                ' InvalidCastException. The owner's lists, order status, buttons and header are
                ' refreshed in this order before the dialog closes.
                CType(Me.Owner, dlgRequisitionOrderNewEdit).RefreshRequisitionOrderItemsData()
                CType(Me.Owner, dlgRequisitionOrderNewEdit).RemoteSelectRequisitionOrderItem(RORequisitionOrderItem.ItemStamp)
                CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.SetOrderStatus("")
                CType(Me.Owner, dlgRequisitionOrderNewEdit).SetUpButtons()
                CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.UpdateEdit(False, "")
                ' Clears the owner's close flag so its own FormClosing logic treats the next close
                ' as a fresh one.
                CType(Me.Owner, dlgRequisitionOrderNewEdit).flagCanClose = False
                If flagItemMode = "Part" Then
                    Dim allFormsIterator As Integer
                    For allFormsIterator = 0 To Application.OpenForms.Count - 1
                        ' Open forms are matched by their exact title, the vessel name plus " -
                        ' components manager". Only the first match is refreshed, because of Exit
                        ' For.
                        If Application.OpenForms(allFormsIterator).Text = Vessel.VesselName & " - components manager" Then
                            ' The component is reloaded by its number so its ItemStamp can be used
                            ' to refresh and reselect the matching part in the manager.
                            Dim MAComponent As clsMAComponent = New clsMAComponent(RORequisitionOrderItemEdited.ComponentNumber, Vessel.DatabaseConnectionString, False, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False, False)
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).RefreshDataParts(MAComponent.ItemStamp, "Edit")
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).RefreshComponentsTree(CType(Application.OpenForms(allFormsIterator), frmComponentsManager).SelectedComponentNumber, "Edit", False, False, False)
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).GetDataComponentSingle(False)
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).RefreshDataRequisitionOrders(CType(Me.Owner, dlgRequisitionOrderNewEdit).RequisitionOrderHeaderEdited.ItemStamp, "Edit")
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).GetDataJobsOrdersParts(True, True)
                            CType(Application.OpenForms(allFormsIterator), frmComponentsManager).RemoteSelectPart(MAComponent.ItemStamp)
                            Exit For
                        End If
                    Next
                End If
                ' Setting this flag makes FormClosing show the update splash. It is set only when
                ' receiving succeeds.
                flagCanClose = True
                Me.Close()
            Else
                ' On failure the dialog still closes, but with flagCanClose False, so no splash is
                ' shown. If validation fails or the user declines the quantity prompt, the dialog
                ' stays open.
                DevExpress.XtraEditors.XtraMessageBox.Show("Item NOT succesfully received.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                flagCanClose = False
                Me.Close()
            End If
        End If
        ' Clears only the local reference; RORequisitionOrderItemEdited still points to the same
        ' item.
        RORequisitionOrderItem = Nothing
    End Sub

    Private Sub cmbgridDeliverer_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridDeliverer.ButtonClick
        ' The editor's second button (index 1) clears the selected deliverer; other buttons keep
        ' their default behaviour.
        If e.Button.Index = 1 Then
            cmbgridDeliverer.EditValue = ""
        End If
    End Sub

    Private Sub cmbgridDeliveryPlace_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbgridDeliveryPlace.ButtonClick
        ' Same clearing rule as the deliverer lookup, applied to the delivery place.
        If e.Button.Index = 1 Then
            cmbgridDeliveryPlace.EditValue = ""
        End If

    End Sub
End Class
