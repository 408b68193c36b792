' Edits a single oil delivery record from a daily report in one of three modes, "New", "Edit" or
' "View", which the caller picks by filling the public flag fields before showing the form. Load
' reads the vessel by its stamp and builds the delivery object for the mode. It then fills the
' combos and fields while flagRefreshingData is set, and in View locks every input. OK first
' forces each required control through its Validating handler and reads the errors from
' provErrEntry. It then copies the fields back and saves with UpdateNew or UpdateEdit. In Edit it
' compares the saved values with a second, untouched copy of the record and writes one change-log
' entry for each compared field that differs. flagCanClose and DialogResult tell the caller
' whether the form closed after a successful save.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class dlgOilDeliveryNewEdit
    'Flags used to comunicate with calling form
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Read by Load, procSetUpButtons, cbtOK_Click and FormClosing. A delivery object is created
    ''' only when the value is "New", "Edit" or "View".
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Stamp of the existing delivery, used only in Edit and View to load the record and its copy.
    ''' </summary>
    Public flagDeliveryItemStamp As String
    ''' <summary>
    ''' Passed to Vessel.LoadByItemStamp in Load, which supplies the connection string and oil
    ''' catalogue everything else uses.
    ''' </summary>
    Public flagVesselItemStamp As String
    ''' <summary>
    ''' Parent daily-report item for a new delivery; change-log entries read the item back through
    ''' the delivery's DRItemItemStamp instead.
    ''' </summary>
    Public flagDRItemItemStamp As String
    Public flagDRNumber As String
    ''' <summary>
    ''' Both voyage numbers are copied into the delivery on OK only when not empty, so an empty flag
    ''' keeps the record's own value.
    ''' </summary>
    Public flagOVN As String
    Public flagCVN As String
    Public flagDRType As String
    Public flagDateInitial As Date
    ''' <summary>
    ''' Becomes the default OperationDate in New and Edit, overriding a loaded record's date until
    ''' the user changes the date picker.
    ''' </summary>
    Public flagDateFinal As Date

    Public OilDeliveryEdited As clsDROilDelivery
    ''' <summary>
    ''' A second load of the same record that is never written to. Its values are the "from" side of
    ''' every change-log entry.
    ''' </summary>
    Public OilDeliveryEditedGhost As clsDROilDelivery

    Private Vessel As New clsVessel(New clsVesselPathCollection)

    'Flag used to avoid records generation during data refresh
    Private flagRefreshingData As Boolean = False

    ''' <summary>
    ''' This handler never cancels a close. In View it does nothing. Otherwise a close with
    ''' flagCanClose False (Cancel, or the window's close box) only sets the flag. When the flag is
    ''' already True, as after OK, SplashUpdated is shown modally before the form closes.
    ''' </summary>
    Private Sub dlgOilDeliveryNewEdit_FormClosing(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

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

    Private Sub dlgOilDeliveryNewEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myGraphics = Me.CreateGraphics()
        ' At 96 DPI only the label is bolded. At other settings fonts are scaled by 100/DpiX, so
        ' at 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈ 8.33 pt.
        If myGraphics.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size, FontStyle.Bold)
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / myGraphics.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)
            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size * 100 / myGraphics.DpiX, FontStyle.Bold)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Resetting here means a close before OK skips the SplashUpdated dialog in FormClosing.
        flagCanClose = False 'locks the Form forced close

        'LOads db data
        Vessel.LoadByItemStamp(flagVesselItemStamp)

        ' New builds an empty delivery tied to the daily-report item. Edit loads the record twice
        ' to keep an unchanged copy. View loads once without a copy, since OK returns before
        ' saving in View.
        Select Case flagOpenMode
            Case "New"
                OilDeliveryEdited = New clsDROilDelivery("", flagDRItemItemStamp, flagDRNumber, flagDRType, Vessel.DatabaseConnectionString)
                Me.OilDeliveryEdited.OperationDate = flagDateFinal
            Case "Edit"
                OilDeliveryEdited = New clsDROilDelivery(flagDeliveryItemStamp, Vessel.DatabaseConnectionString, False)
                'this instance is used only to insert into log window - properties are read only.
                OilDeliveryEditedGhost = New clsDROilDelivery(flagDeliveryItemStamp, Vessel.DatabaseConnectionString, False)
                Me.OilDeliveryEdited.OperationDate = flagDateFinal
            Case "View"
                OilDeliveryEdited = New clsDROilDelivery(flagDeliveryItemStamp, Vessel.DatabaseConnectionString, False)
        End Select

        ' Fields must be filled before procSetUpButtons locks them for View.
        procRefreshData()

        procSetUpButtons()
    End Sub

    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        ' Stays True while the combos and fields are filled, so cmbOil_SelectedIndexChanged does
        ' not call ChangeOil on the loaded record.
        flagRefreshingData = True

        procRefreshcmbOils()
        procRefreshCmbPorts()

        With OilDeliveryEdited
            Me.lblDailyReport.Text = .DRNumber
            Me.dtpDeliveryDate.DateTime = .OperationDate
            Me.lblDeliveredBy.Text = .UserSignature
            Me.cmbOil.Text = .OilName
            ' The "R" round-trip format shows the Single with all its digits, so an unchanged
            ' value parses back to the same number on OK and does not appear as a quantity change.
            Me.txtQuantity.Text = .Quantity.ToString("R")
            Me.txtComments.Text = .Comments
            Me.cmbDeliveryPlace.Text = .DeliveryPlace
            Me.txtDeliverer.Text = .DelivererName
            Me.dtpDeliveryDate.Select()
        End With

        flagRefreshingData = False
    End Sub

    Private Sub procSetUpButtons()
        ' New and Edit open every field; View locks them all.
        Dim IsEditable As Boolean = (flagOpenMode <> "View")
        Me.dtpDeliveryDate.Enabled = IsEditable
        Me.cmbOil.Enabled = IsEditable
        Me.txtQuantity.ReadOnly = Not IsEditable
        Me.txtComments.ReadOnly = Not IsEditable
        Me.cmbDeliveryPlace.Enabled = IsEditable
        Me.txtDeliverer.ReadOnly = Not IsEditable
    End Sub

    Private Sub procRefreshcmbOils()
        cmbOil.Properties.Items.Clear()

        For O As Int32 = 0 To Vessel.VesselOils.OilsCollection.Count - 1 Step 1
            Dim MyOil As clsOil
            MyOil = Vessel.VesselOils.OilsCollection.ElementAt(O).Value
            ' Only oils whose Refers is True are offered in the combo.
            If MyOil.Refers Then
                cmbOil.Properties.Items.Add(MyOil.OilName)
            End If
            MyOil = Nothing
        Next O
    End Sub

    Private Sub procRefreshCmbPorts()
        ' With an empty connection string the delivery-place combo is left as it was.
        If Not Vessel.DatabaseConnectionString = "" Then

            'Fills combo delivery place with fixed places and ports
            Dim _connectionDB As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim _SQLSelect As String = "SELECT PRT_PortName FROM Ports ORDER BY PRT_PortName"
            Dim _cmdDB As New SqlCommand(_SQLSelect, _connectionDB)
            ' Any database error is shown as a message, and the combo keeps whatever items were
            ' added before the failure.
            Try
                _connectionDB.Open()
                Dim _readerDB As SqlDataReader = _cmdDB.ExecuteReader
                Me.cmbDeliveryPlace.Properties.Items.Clear()

                ' The three fixed places always come first, followed by the ports in name order. A
                ' NULL port name adds an empty entry.
                Me.cmbDeliveryPlace.Properties.Items.Add("Anchor")
                Me.cmbDeliveryPlace.Properties.Items.Add("Road")
                Me.cmbDeliveryPlace.Properties.Items.Add("Sea")
                While _readerDB.Read
                    If _readerDB("PRT_PortName") Is DBNull.Value Then
                        Me.cmbDeliveryPlace.Properties.Items.Add("")
                    Else
                        Me.cmbDeliveryPlace.Properties.Items.Add(_readerDB("PRT_PortName").ToString)
                    End If
                End While
                _readerDB.Close()
                _connectionDB.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads the error text that the Validating handlers left on provErrEntry. Non-empty text is
    ''' shown, focus returns to the control and the result is True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If Not provErrEntry.GetError(ValidatedControl).Length = 0 Then
            XtraMessageBox.Show(("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString), "", _
                    Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' cancel_event is passed ByVal, so the caller's e.Cancel is never changed and focus can still
    ''' leave a bad field. The error exists only as provErrEntry text, which funValidateControls
    ''' checks later.
    ''' </summary>
    Private Sub procValidateTxtNumericInRangeDX(ByVal myTextBox As TextEdit, _
        ByVal cancel_event As Boolean, _
        ByVal myMinValue As String, _
        ByVal myMaxValue As String)

        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If

        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            ' "n" disables that bound; values are converted with StrToSng. For example, "1000000"
            ' against "0" and "999999" sets "Values outside range: 0 and 999999".
            If (Not myMinValue = "n" AndAlso _
              StrToSng(myTextBox.Text) < StrToSng(myMinValue)) OrElse _
                (Not myMaxValue = "n" AndAlso _
             StrToSng(myTextBox.Text) > StrToSng(myMaxValue)) Then
                provErrEntry.SetError(myTextBox, "Values outside range: " + _
                    myMinValue + " and " + myMaxValue)
            Else
                provErrEntry.SetError(myTextBox, "")
            End If
        End If
    End Sub

    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub cmbOil_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbOil.Validating
        procValidateCmbNoEmptyDX(cmbOil, e.Cancel)
    End Sub

    Private Sub cmbDeliveryPlace_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbDeliveryPlace.Validating
        procValidateCmbNoEmptyDX(cmbDeliveryPlace, e.Cancel)
    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Dash, comma and dot count as punctuation, so signs and either decimal separator can be
        ' typed. Pasted text is not filtered, and Validating still checks the range.
        If (Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And Not Char.IsPunctuation(e.KeyChar)) Then
            e.Handled = True    ' discards keypess
        End If
    End Sub

    Private Sub txtQuantity_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtQuantity.Validating
        ' Delivered quantity must be 0 to 999999 kg.
        procValidateTxtNumericInRangeDX(txtQuantity, e.Cancel, "0", "999999")
    End Sub

    Private Sub txtDeliverer_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDeliverer.Validating
        procValidateMemoNoEmptyDX(txtDeliverer, e.Cancel)
    End Sub

    ''' <summary>
    ''' Focusing a control and then cbtHelp makes the first control lose focus, which raises its
    ''' Validating event. Untouched fields therefore get checked too. Checking stops at the first
    ''' error in this order: oil, quantity, place, deliverer. Date and comments are never checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.cmbOil.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.cmbOil) Then
            Return False
        End If

        Me.txtQuantity.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.txtQuantity) Then
            Return False
        End If

        Me.cmbDeliveryPlace.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.cmbDeliveryPlace) Then
            Return False
        End If

        Me.txtDeliverer.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.txtDeliverer) Then
            Return False
        End If

        Return True
    End Function

    Private Sub cmbOil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOil.SelectedIndexChanged
        ' Takes the oil's group and description from the catalogue, except while the combo is filled.
        If Not flagRefreshingData Then
            OilDeliveryEdited.ChangeOil(Me.cmbOil.Text, Vessel.DatabaseConnectionString)
        End If
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        ' View mode never saves; the form stays open.
        If flagOpenMode = "View" Then Exit Sub
        If funValidateControls() Then
            Dim IsSaved As Boolean = False
            With OilDeliveryEdited
                .OperationDate = Me.dtpDeliveryDate.DateTime
                .OilName = Me.cmbOil.Text
                ' The text already passed IsNumeric in txtQuantity_Validating, and CType converts
                ' it with the current culture.
                .Quantity = CType(Me.txtQuantity.Text, Single)
                .DeliveryPlace = Me.cmbDeliveryPlace.Text
                .DelivererName = Me.txtDeliverer.Text
                .Comments = Me.txtComments.Text

                If flagOVN <> "" Then .OwnerVoyageNumber = flagOVN
                If flagCVN <> "" Then .ChartererVoyageNumber = flagCVN

                Select Case flagOpenMode
                    Case "New"
                        ' Only a return value of 1 counts as saved.
                        IsSaved = (.UpdateNew(False, "") = 1)
                        If Not IsSaved Then
                            XtraMessageBox.Show("Delivery not added.", "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Edit"
                        ' In Edit the stored signature is replaced by the current user's. New
                        ' keeps whatever the constructor set.
                        .UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        IsSaved = (.UpdateEdit(False, "") = 1)
                        If Not IsSaved Then
                            XtraMessageBox.Show("Delivery not updated.", "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            'workflow to log DR item changes in window.
                            If Not .OperationDate = OilDeliveryEditedGhost.OperationDate Then
                                ' Each of the six compared fields that differs from the unchanged
                                ' copy writes its own log entry, with old and new values as text.
                                ' Every description uses the new oil name.
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " operation date changed", OilDeliveryEditedGhost.OperationDate.ToString, .OperationDate.ToString)
                            End If
                            If Not .OilName = OilDeliveryEditedGhost.OilName Then
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " oil name changed", OilDeliveryEditedGhost.OilName, .OilName)
                            End If
                            If Not .Quantity = OilDeliveryEditedGhost.Quantity Then
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " quantity changed", OilDeliveryEditedGhost.Quantity.ToString, .Quantity.ToString)
                            End If
                            If Not .Comments = OilDeliveryEditedGhost.Comments Then
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " comments changed", OilDeliveryEditedGhost.Comments, .Comments)
                            End If
                            If Not .DeliveryPlace = OilDeliveryEditedGhost.DeliveryPlace Then
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " delivery place changed", OilDeliveryEditedGhost.DeliveryPlace, .DeliveryPlace)
                            End If
                            If Not .DelivererName = OilDeliveryEditedGhost.DelivererName Then
                                procLogInChangeDRItem("Oil delivery - oil " + .OilName + " deliverer changed", OilDeliveryEditedGhost.DelivererName, .DelivererName)
                            End If
                        End If
                End Select
            End With
            ' Setting the flag makes FormClosing show SplashUpdated. The form closes even after a
            ' failed save, but DialogResult is OK only when the save succeeded.
            flagCanClose = True
            If IsSaved Then Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub procLogInChangeDRItem(ByVal ChangeDescription As String, _
                                     ByVal FromValue As String, _
                                     ByVal ToValue As String)

        ' For each logged change the daily-report item is loaded again from the database to get
        ' its stamp, owner number and count. For example, owner number "DR12" and count 3 give
        ' "DR12 - 3".
        Dim logEntry As New clsLogChangesItem(Vessel.DatabaseConnectionString)
        Dim ElementDRItem As New clsDRItem(OilDeliveryEdited.DRItemItemStamp, _
                                           Vessel.DatabaseConnectionString, _
                                           False, False)

        logEntry.ElementItemStamp = ElementDRItem.ItemStamp
        logEntry.ElementNumber = ElementDRItem.OwnerNumber & " - " & ElementDRItem.Count.ToString
        logEntry.ElementDescription = ChangeDescription
        logEntry.LogDateTime = DateTime.Now
        logEntry.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        logEntry.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        logEntry.FromValue = FromValue
        logEntry.ToValue = ToValue
        logEntry.LogPicture = "0"

        logEntry.UpdateNew(False, "")
        ElementDRItem = Nothing
    End Sub

    Private Sub cbtHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtHelp.Click
        ' Becomes "3400_DailyReportDeliveries.html", or "3400_DailyReportDeliveriesPOL.html" for
        ' Polish.
        procShowHelp("3400_DailyReportDeliveries")
    End Sub

    ''' <summary>
    ''' Opens the named help page (without ".html"; "POL" is added for Polish) in the help viewer or
    ''' the web browser, from the on-line or the local help folder, as the options say.
    ''' </summary>
    Private Sub procShowHelp(ByVal HelpPage As String)
        Dim HelpFile As String = ""
        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
            Case "English"
                HelpFile = HelpPage & ".html"
            Case "Polish"
                HelpFile = HelpPage & "POL.html"
            ' Any other language setting opens no help at all.
            Case Else
                Exit Sub
        End Select

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' When ManageFrame returns False no help window is created, only the message.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim myfrmHelp As New frmHelp
                    myfrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myfrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    ' On-line is used only when the option asks for it and the connection test
                    ' passes; otherwise the viewer falls back to the local folder.
                    If frmZALVINIA.ZALVINIA.HelpFilesLocation = "On-line" AndAlso frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                        myfrmHelp.HelpFilesLocation = "On-line"
                    Else
                        myfrmHelp.HelpFilesLocation = "Local server"
                    End If
                    myfrmHelp.HelpFile = HelpFile
                    myfrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", _
                        Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' The browser path runs no connection test. The local path is joined without a
            ' separator, so HelpDirectoryLocal must end with one. Any other viewer or location
            ' value opens nothing.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & HelpFile)
                    Case "Local server"
                        System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + HelpFile)
                End Select
        End Select
    End Sub

End Class
