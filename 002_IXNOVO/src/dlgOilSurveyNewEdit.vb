' Creates, edits or shows one oil survey record attached to a daily report item. The calling form
' fills the public flag fields before showing the dialog. Load reads the vessel, builds the survey
' object for the open mode, fills the combos and controls, then sets which controls accept input
' based on where the dialog was opened from and the mode. Validating handlers leave error text in
' provErrEntry. The OK button re-checks those errors, writes the control values back into the
' survey and saves it; in Edit mode it also compares the result with an untouched second copy and
' logs each changed field.
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Public Class dlgOilSurveyNewEdit
    'Flags used to comunicate with calling form
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Expected values are "New", "Edit" and "View"; they choose how the survey is built in Load,
    ''' which controls are editable and what OK saves.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Expected values are "DRItem" and "OilsOperations"; they decide which quantity box is
    ''' editable and validated, and how an oil change fills the quantity boxes.
    ''' </summary>
    Public flagOpenFrom As String
    ''' <summary>
    ''' Stamp of an existing survey, used only by the Edit and View constructors in Load.
    ''' </summary>
    Public flagSurveyItemStamp As String
    ''' <summary>
    ''' Load reads the vessel by this stamp, and the vessel's connection string then serves every
    ''' database call in the dialog.
    ''' </summary>
    Public flagVesselItemStamp As String
    ''' <summary>
    ''' Passed to the survey constructor in New mode and to the change log routine in Edit mode.
    ''' </summary>
    Public flagDRItemItemStamp As String
    Public flagDRNumber As String
    ''' <summary>
    ''' The voyage numbers are copied into the survey only when not empty, so an empty flag keeps
    ''' the value the survey already holds.
    ''' </summary>
    Public flagOVN As String
    Public flagCVN As String
    Public flagDRType As String
    ''' <summary>
    ''' Date range for the oil totals; flagDateFinal is also the operation date preset in New and
    ''' Edit mode.
    ''' </summary>
    Public flagDateInitial As Date
    Public flagDateFinal As Date

    ''' <summary>
    ''' Its fields are copied into the controls in procRefreshData and copied back from the controls
    ''' in cbtOK_Click.
    ''' </summary>
    Public OilSurveyEdited As clsDROilSurvey
    ''' <summary>
    ''' Created only in Edit mode, from the same stamp as OilSurveyEdited, and never changed, so it
    ''' keeps the stored values for comparison after saving.
    ''' </summary>
    Public OilSurveyEditedGhost As clsDROilSurvey

    ''' <summary>
    ''' Rebuilt each time the user picks another oil; its quantities prefill the quantity boxes.
    ''' </summary>
    Public OilSurveyTotal As clsDROilTotal
    ''' <summary>
    ''' Created with an empty path collection and filled in Load; its oil list feeds cmbOil.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    'Flag used to avoid records generation during data refresh
    Private flagRefreshingData As Boolean = False

    ''' <summary>
    ''' In View mode nothing is done and closing proceeds. Otherwise a close while flagCanClose is
    ''' False (Cancel or the window's close box) just sets it True. A close after OK has set it True
    ''' shows SplashUpdated modally first. Both branches leave e.Cancel False, so closing is never
    ''' blocked here.
    ''' </summary>
    Private Sub dlgOilSurveyNewEdit_FormClosing(ByVal sender As Object, _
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

    ''' <summary>
    ''' The order matters: the vessel must be loaded before the survey constructors, which need its
    ''' connection string. The combos and controls are filled before procSetUpButtons decides which
    ''' of them accept input.
    ''' </summary>
    Private Sub dlgOilSurveyNewEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'try to maintain screen height at ~ 600 pixels, (large screen - including OSX 1200x800)

        'Do not change font family !.

        Dim myGraphics = Me.CreateGraphics()
        ' At 96 DPI font sizes are kept and only lblDailyReport is made bold.
        If myGraphics.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            'normal font resolution
            'controls: Except some labels which must have greater font size.

            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size, _
              FontStyle.Bold)

        Else
            'larger font resolution

            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / myGraphics.DpiX)
            ' Each listed control's font size is multiplied by 100/DpiX; for example, a 9-point
            ' font at 120 DPI becomes 9*100/120 = 7.5 points.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, _
                lblHeader.Font.Size * 100 / myGraphics.DpiX, _
                  FontStyle.Bold)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, _
                cbtOK.Font.Size * 100 / myGraphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, _
                cbtCancel.Font.Size * 100 / myGraphics.DpiX)

            cmbOil.Font = New Font(cmbOil.Font.FontFamily, _
                cmbOil.Font.Size * 100 / myGraphics.DpiX)
            cmbSurveyPlace.Font = New Font(cmbSurveyPlace.Font.FontFamily, _
                cmbSurveyPlace.Font.Size * 100 / myGraphics.DpiX)

            dtpSurveyDate.Font = New Font(dtpSurveyDate.Font.FontFamily, _
                dtpSurveyDate.Font.Size * 100 / myGraphics.DpiX)

            txtCalculatedQuantity.Font = New Font(txtCalculatedQuantity.Font.FontFamily, _
                txtCalculatedQuantity.Font.Size * 100 / myGraphics.DpiX)
            txtSurveyedQuantity.Font = New Font(txtSurveyedQuantity.Font.FontFamily, _
                txtSurveyedQuantity.Font.Size * 100 / myGraphics.DpiX)
            txtSurveyCorrection.Font = New Font(txtSurveyCorrection.Font.FontFamily, _
                txtSurveyCorrection.Font.Size * 100 / myGraphics.DpiX)

            txtComments.Font = New Font(txtComments.Font.FontFamily, _
                txtComments.Font.Size * 100 / myGraphics.DpiX)
            txtSurveyer.Font = New Font(txtSurveyer.Font.FontFamily, _
                txtSurveyer.Font.Size * 100 / myGraphics.DpiX)

            '_______________________________________________________________________
            '                       General

            lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, _
                lblDailyReport.Font.Size * 100 / myGraphics.DpiX, _
                  FontStyle.Bold)
            lblSurveySupervisedBy.Font = New Font(lblSurveySupervisedBy.Font.FontFamily, _
                lblSurveySupervisedBy.Font.Size * 100 / myGraphics.DpiX)
            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, _
                LabelControl1.Font.Size * 100 / myGraphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, _
                LabelControl2.Font.Size * 100 / myGraphics.DpiX)

            ' Both branches end with a fixed dialog border, so the form cannot be resized.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object is needed only to read DpiX, so it is released once the fonts are
        ' set.
        myGraphics.Dispose()

        ' FormClosing uses this flag to tell a plain close from a close after OK.
        flagCanClose = False 'locks the Form forced close

        'LOads db data
        Vessel.LoadByItemStamp(flagVesselItemStamp)

        Select Case flagOpenMode
            Case "New"
                ' New mode builds an empty survey (blank stamp) tied to the daily report item,
                ' number and type given by the caller.
                OilSurveyEdited = New clsDROilSurvey("", flagDRItemItemStamp, flagDRNumber, flagDRType, Vessel.DatabaseConnectionString)
                Me.OilSurveyEdited.OperationDate = flagDateFinal
            Case "Edit"
                ' Edit mode loads the stored survey twice; only this first copy receives the
                ' user's changes.
                OilSurveyEdited = New clsDROilSurvey(flagSurveyItemStamp, Vessel.DatabaseConnectionString, False)
                'this instance is used only to insert into log window - properties are read only.
                OilSurveyEditedGhost = New clsDROilSurvey(flagSurveyItemStamp, Vessel.DatabaseConnectionString, False)
                ' The stored operation date is replaced by flagDateFinal. If the user leaves the
                ' picker alone, the save writes flagDateFinal, and a date change is logged
                ' whenever it differs from the stored date.
                Me.OilSurveyEdited.OperationDate = flagDateFinal
            Case "View"
                ' View mode keeps the stored operation date and builds no ghost copy.
                OilSurveyEdited = New clsDROilSurvey(flagSurveyItemStamp, Vessel.DatabaseConnectionString, False)
        End Select

        procRefreshData()

        procSetUpButtons()

    End Sub

    ''' <summary>
    ''' flagRefreshingData is set for the whole refresh so that if setting cmbOil.Text raises
    ''' SelectedIndexChanged, the handler skips ChangeOil and the totals reload.
    ''' </summary>
    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        flagRefreshingData = True

        ' The combo lists are rebuilt before their Text is set, so the survey's oil and place can
        ' match an item of the fresh lists.
        procRefreshcmbOils()
        procRefreshCmbPorts()

        With OilSurveyEdited
            Me.lblDailyReport.Text = .DRNumber
            Me.dtpSurveyDate.DateTime = .OperationDate
            Me.lblSurveySupervisedBy.Text = .UserSignature
            Me.cmbOil.Text = .OilName
            ' The stored Quantity is shown in the correction box, not in the surveyed box, rounded
            ' to one decimal; for example, 12.34 shows as 12.3.
            Me.txtSurveyCorrection.Text = FormatNumber(.Quantity, 1).ToString
            Me.txtComments.Text = .Comments
            Me.cmbSurveyPlace.Text = .DeliveryPlace
            Me.txtSurveyer.Text = .DelivererName
            ' Puts the cursor on the date picker so entry starts there.
            Me.dtpSurveyDate.Select()
        End With

        ' From here on, an oil picked by the user reloads the totals.
        flagRefreshingData = False
    End Sub

    ''' <summary>
    ''' Only the combinations listed below change the controls; any other pair, such as
    ''' OilsOperations with New, leaves the designer settings unchanged.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagOpenFrom
            Case "DRItem"
                Select Case flagOpenMode
                    Case "New"
                        Me.dtpSurveyDate.Enabled = True
                        Me.cmbOil.Enabled = True

                        'data allowing to calculate and implement the correct quantity in new survey
                        Me.txtCalculatedQuantity.ReadOnly = True
                        ' In a new survey only the surveyed quantity accepts input. The correction
                        ' box stays locked because txtSurveyedQuantity_Validated computes it from
                        ' the surveyed and calculated values.
                        Me.txtSurveyedQuantity.ReadOnly = False
                        Me.txtSurveyCorrection.ReadOnly = True

                        Me.txtCalculatedQuantity.Enabled = False
                        Me.txtSurveyedQuantity.Enabled = True
                        Me.txtSurveyCorrection.Enabled = False

                        Me.txtComments.ReadOnly = False
                        Me.cmbSurveyPlace.Enabled = True
                        Me.txtSurveyer.ReadOnly = False

                    Case "Edit"
                        Me.dtpSurveyDate.Enabled = True
                        Me.cmbOil.Enabled = True

                        'data allowing to calculate and implement the correct quantity in new survey
                        Me.txtCalculatedQuantity.ReadOnly = True
                        Me.txtSurveyedQuantity.ReadOnly = True
                        ' In Edit mode the roles swap: the correction is typed directly and the
                        ' surveyed quantity is locked.
                        Me.txtSurveyCorrection.ReadOnly = False

                        Me.txtCalculatedQuantity.Enabled = False
                        Me.txtSurveyedQuantity.Enabled = False
                        Me.txtSurveyCorrection.Enabled = True

                        Me.txtComments.ReadOnly = False
                        Me.cmbSurveyPlace.Enabled = True
                        Me.txtSurveyer.ReadOnly = False

                    Case "View"
                        ' View locks every input control; cbtOK_Click also exits at once in this
                        ' mode.
                        Me.dtpSurveyDate.Enabled = False
                        Me.cmbOil.Enabled = False

                        Me.txtCalculatedQuantity.ReadOnly = True
                        Me.txtSurveyedQuantity.ReadOnly = True
                        Me.txtSurveyCorrection.ReadOnly = True

                        Me.txtCalculatedQuantity.Enabled = False
                        Me.txtSurveyedQuantity.Enabled = False
                        Me.txtSurveyCorrection.Enabled = False

                        Me.txtComments.ReadOnly = True
                        Me.cmbSurveyPlace.Enabled = False
                        Me.txtSurveyer.ReadOnly = True
                End Select

            Case "OilsOperations"
                Select Case flagOpenMode
                    Case "Edit"
                        ' From the oil operations screen only Edit is handled, with the same
                        ' layout as Edit from a daily report item: the correction is typed
                        ' directly.
                        Me.dtpSurveyDate.Enabled = True
                        Me.cmbOil.Enabled = True

                        ' control enabled ....

                        Me.txtCalculatedQuantity.ReadOnly = True
                        Me.txtSurveyedQuantity.ReadOnly = True
                        Me.txtSurveyCorrection.ReadOnly = False

                        Me.txtCalculatedQuantity.Enabled = False
                        Me.txtSurveyedQuantity.Enabled = False
                        Me.txtSurveyCorrection.Enabled = True

                        Me.txtComments.ReadOnly = False
                        Me.cmbSurveyPlace.Enabled = True
                        Me.txtSurveyer.ReadOnly = False

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Lists, in collection order, the name of each vessel oil whose Refers is True. The list is
    ''' cleared first, so calling it again does not duplicate entries.
    ''' </summary>
    Private Sub procRefreshcmbOils()

        cmbOil.Properties.Items.Clear()

        'procFillcmbOils
        For O As Int32 = 0 To Vessel.VesselOils.OilsCollection.Count - 1 Step 1
            Dim MyOil As clsOil
            MyOil = Vessel.VesselOils.OilsCollection.ElementAt(O).Value

            If MyOil.Refers Then
                cmbOil.Properties.Items.Add(MyOil.OilName)
            End If
            MyOil = Nothing
        Next O

    End Sub

    ''' <summary>
    ''' Nothing is done when the vessel has no connection string, so the combo keeps whatever items
    ''' it had.
    ''' </summary>
    Private Sub procRefreshCmbPorts()

        If Not Vessel.DatabaseConnectionString = "" Then

            'Fills combo survey place with fixed places and ports

            Dim _ConnectionString As String
            'view of Connection String.
            _ConnectionString = Vessel.DatabaseConnectionString
            'instantiate connection
            Dim _connectionDB As New SqlConnection(_ConnectionString)
            'define SQL query
            Dim _SQLSelect As String = "SELECT PRT_PortName FROM Ports ORDER BY PRT_PortName"
            'create SQL command
            Dim _cmdDB As New SqlCommand(_SQLSelect, _connectionDB)
            ' The items are cleared only after ExecuteReader succeeds, so a failing query leaves
            ' the previous list in place.
            Try
                'open database
                _connectionDB.Open()
                'create SQL Reader
                Dim _readerDB As SqlDataReader = _cmdDB.ExecuteReader
                'procedure: Deleting combo elements from combo
                Me.cmbSurveyPlace.Properties.Items.Clear()

                ' The three fixed places always come first, ahead of the port names sorted by
                ' PRT_PortName.
                Me.cmbSurveyPlace.Properties.Items.Add("Anchor")
                Me.cmbSurveyPlace.Properties.Items.Add("Road")
                Me.cmbSurveyPlace.Properties.Items.Add("Sea")
                'Read reader, and refill combo
                While _readerDB.Read
                    ' A NULL port name is added as an empty entry rather than being skipped.
                    If _readerDB("PRT_PortName") Is DBNull.Value Then
                        Me.cmbSurveyPlace.Properties.Items.Add("")
                    Else
                        Me.cmbSurveyPlace.Properties.Items.Add(_readerDB("PRT_PortName").ToString)
                    End If
                End While
                'close reader and database connectio
                _readerDB.Close()
                _connectionDB.Close()
            Catch ex As Exception
                ' On any failure the connection is closed and the exception message is shown;
                ' ports read before the failure stay in the combo.
                _connectionDB.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the error text that the Validating handlers left in provErrEntry. If it is not empty,
    ''' the text is shown with a prefix, focus goes back to that control, and True is returned.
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
    ''' Bounds are passed as strings, and "n" means no bound on that side. The only effect is the
    ''' error text set on provErrEntry. With bounds 0 and 999999, "abc" gets "Numeric values only
    ''' !", "-5" gets "Values outside range: 0 and 999999", and "12.5" clears the error.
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

    ''' <summary>
    ''' Only zero-length text is flagged, so a combo holding spaces passes.
    ''' </summary>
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

    ''' <summary>
    ''' Same empty-text rule as for the combos, applied to the memo editors for comments and
    ''' surveyor.
    ''' </summary>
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

    Private Sub cmbSurveyPlace_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbSurveyPlace.Validating
        procValidateCmbNoEmptyDX(cmbSurveyPlace, e.Cancel)
    End Sub

    ''' <summary>
    ''' Runs only for daily report item surveys and only when validation left no error. It rewrites
    ''' the surveyed value to one decimal and sets correction = surveyed - calculated; for example,
    ''' calculated 120.0 and surveyed 118.5 give a correction of -1.5, which OK later saves as
    ''' Quantity.
    ''' </summary>
    Private Sub txtSurveyedQuantity_Validated(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles txtSurveyedQuantity.Validated

        If flagOpenFrom = "DRItem" Then
            If provErrEntry.GetError(txtSurveyedQuantity).Length = 0 Then
                txtSurveyedQuantity.Text = FormatNumber(txtSurveyedQuantity.Text, 1)
                txtSurveyCorrection.Text = FormatNumber(CType(txtSurveyedQuantity.Text, Single) - CType(txtCalculatedQuantity.Text, Single), 1)
            End If
        End If
    End Sub

    Private Sub txtSurveyedQuantity_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSurveyedQuantity.Validating
        ' A surveyed quantity cannot be negative.
        procValidateTxtNumericInRangeDX(txtSurveyedQuantity, e.Cancel, "0", "999999")
    End Sub

    Private Sub txtSurveyCorrection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSurveyCorrection.KeyPress
        ' Digits, punctuation (such as '-', '.' and ',') and control keys like Backspace get
        ' through; letters, spaces and '+' are dropped. Punctuation that is not part of a number
        ' is rejected later by the numeric check in Validating.
        If (Not Char.IsControl(e.KeyChar) And Not Char.IsDigit(e.KeyChar) And Not Char.IsPunctuation(e.KeyChar)) Then
            ' not a number (0 - 9), a punctuation char, or a control char
            e.Handled = True    ' discards keypess
        End If
    End Sub

    Private Sub txtSurveyCorrection_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSurveyCorrection.Validating
        ' Unlike the surveyed quantity, a correction may be negative, within plus or minus 999999.
        procValidateTxtNumericInRangeDX(txtSurveyCorrection, e.Cancel, "-999999", "999999")
    End Sub

    Private Sub txtComments_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtComments.Validating
        procValidateMemoNoEmptyDX(txtComments, e.Cancel)
    End Sub

    Private Sub txtSurveyer_Validating(ByVal sender As Object, _
        ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSurveyer.Validating
        procValidateMemoNoEmptyDX(txtSurveyer, e.Cancel)
    End Sub

    ''' <summary>
    ''' For each control, focus is moved into it and then out to cbtHelp so that its Validating
    ''' handler runs and its error text is current, even if the user never visited it. Checking
    ''' stops at the first invalid control, in this order: oil, place, the quantity box for the
    ''' mode, comments, surveyor.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        Me.cmbOil.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.cmbOil) Then
            Return False
        End If

        Me.cmbSurveyPlace.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.cmbSurveyPlace) Then
            Return False
        End If

        ' The quantity box checked is the one procSetUpButtons made editable for this source and
        ' mode.
        Select Case flagOpenFrom
            Case "DRItem"
                Select Case flagOpenMode
                    Case "New"
                        Me.txtSurveyedQuantity.Focus()
                        Me.cbtHelp.Focus()
                        If funIsInvalidField(Me.txtSurveyedQuantity) Then
                            Return False
                        End If
                    Case "Edit"
                        Me.txtSurveyCorrection.Focus()
                        Me.cbtHelp.Focus()
                        If funIsInvalidField(Me.txtSurveyCorrection) Then
                            Return False
                        End If
                End Select
            Case "OilsOperations"
                Me.txtSurveyCorrection.Focus()
                Me.cbtHelp.Focus()
                If funIsInvalidField(Me.txtSurveyCorrection) Then
                    Return False
                End If
        End Select

        ' Comments and surveyor must both be non-empty before saving.
        Me.txtComments.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.txtComments) Then
            Return False
        End If

        Me.txtSurveyer.Focus()
        Me.cbtHelp.Focus()
        If funIsInvalidField(Me.txtSurveyer) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Ignored while procRefreshData fills the controls. Otherwise the survey switches to the
    ''' chosen oil and totals for that oil over flagDateInitial to flagDateFinal are loaded.
    ''' </summary>
    Private Sub cmbOil_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOil.SelectedIndexChanged
        If Not flagRefreshingData Then
            OilSurveyEdited.ChangeOil(Me.cmbOil.Text, Vessel.DatabaseConnectionString)

            OilSurveyTotal = New clsDROilTotal(Me.cmbOil.Text, flagDateInitial, flagDateFinal, Vessel.DatabaseConnectionString)

            With OilSurveyTotal

                'Refresh info being implemented in Surey entry !
                Select Case flagOpenFrom
                    Case "DRItem"
                        ' Calculated = initial - consumed + delivered, and surveyed is prefilled
                        ' as calculated plus the existing correction. For example, initial 100,
                        ' consumed 30, delivered 50 and correction -2 give calculated 120.0,
                        ' surveyed 118.0 and correction -2.0.
                        Me.txtCalculatedQuantity.Text = FormatNumber(.QuantityInitial - .QuantityConsumed + .QuantityDelivered, 1)
                        Me.txtSurveyedQuantity.Text = FormatNumber(.QuantityInitial + .QuantityDelivered - .QuantityConsumed + .QuantitySurveyCorrection, 1)
                        Me.txtSurveyCorrection.Text = FormatNumber(.QuantitySurveyCorrection, 1)
                    Case "OilsOperations"
                        ' From the oil operations screen only the correction box is refreshed.
                        Me.txtSurveyCorrection.Text = FormatNumber(.QuantitySurveyCorrection, 1)
                End Select
            End With
        End If
    End Sub

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' If validation fails, the dialog stays open with focus on the offending control. Otherwise
    ''' the control values are copied into the survey, the survey is saved for the mode, and the
    ''' dialog closes.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        If flagOpenMode = "View" Then Exit Sub
        If funValidateControls() Then
            With OilSurveyEdited
                Select Case flagOpenMode
                    Case "New"

                        .OperationDate = Me.dtpSurveyDate.DateTime
                        .OilName = Me.cmbOil.Text
                        ' The saved Quantity is the correction text converted to Single; for
                        ' example, "-1.5" becomes -1.5.
                        .Quantity = CType(Me.txtSurveyCorrection.Text, Single)
                        .DeliveryPlace = Me.cmbSurveyPlace.Text
                        .DelivererName = Me.txtSurveyer.Text
                        .Comments = Me.txtComments.Text

                        If flagOVN <> "" Then .OwnerVoyageNumber = flagOVN
                        If flagCVN <> "" Then .ChartererVoyageNumber = flagCVN

                        ' Any result other than 1 shows a message, and the dialog still closes
                        ' afterward.
                        If Not .UpdateNew(False, "") = 1 Then
                            XtraMessageBox.Show("Survey not added.", "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    Case "Edit"
                        .OperationDate = Me.dtpSurveyDate.DateTime
                        ' Edit mode also stamps the current application user's signature; New mode
                        ' does not set it here.
                        .UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        .OilName = Me.cmbOil.Text
                        .Quantity = CType(Me.txtSurveyCorrection.Text, Single)
                        .DeliveryPlace = Me.cmbSurveyPlace.Text
                        .DelivererName = Me.txtSurveyer.Text
                        .Comments = Me.txtComments.Text

                        If flagOVN <> "" Then .OwnerVoyageNumber = flagOVN
                        If flagCVN <> "" Then .ChartererVoyageNumber = flagCVN

                        ' Changes are logged only when the update reports 1.
                        If Not .UpdateEdit(False, "") = 1 Then
                            XtraMessageBox.Show("Survey not updated.", "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            '_____________________________
                            'workflow to log DR item changes in window.

                            If Not OilSurveyEdited.OperationDate = OilSurveyEditedGhost.OperationDate Then
                                ' Each differing field writes its own log entry with the old and
                                ' new values as text. Every description names the survey's current
                                ' (new) oil, and "0" is passed as the picture status.
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " operation date changed", OilSurveyEditedGhost.OperationDate.ToString, OilSurveyEdited.OperationDate.ToString, "0")
                            End If

                            If Not OilSurveyEdited.OilName = OilSurveyEditedGhost.OilName Then
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " oil name changed", OilSurveyEditedGhost.OilName.ToString, OilSurveyEdited.OilName.ToString, "0")
                            End If

                            If Not OilSurveyEdited.Quantity = OilSurveyEditedGhost.Quantity Then
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " quantity changed", OilSurveyEditedGhost.Quantity.ToString, OilSurveyEdited.Quantity.ToString, "0")
                            End If

                            If Not OilSurveyEdited.Comments = OilSurveyEditedGhost.Comments Then
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " comments changed", OilSurveyEditedGhost.Comments.ToString, OilSurveyEdited.Comments.ToString, "0")
                            End If

                            If Not OilSurveyEdited.DeliveryPlace = OilSurveyEditedGhost.DeliveryPlace Then
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " survey place changed", OilSurveyEditedGhost.DeliveryPlace.ToString, OilSurveyEdited.DeliveryPlace.ToString, "0")
                            End If

                            If Not OilSurveyEdited.DelivererName = OilSurveyEditedGhost.DelivererName Then
                                procLogInChangeDRItem(flagDRItemItemStamp, "Oil survey - oil " + .OilName + " surveyer changed", OilSurveyEditedGhost.DelivererName.ToString, OilSurveyEdited.DelivererName.ToString, "0")
                            End If

                        End If
                End Select
            End With
            ' Setting the flag before Close makes FormClosing show SplashUpdated.
            flagCanClose = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds one change log entry for the daily report item the survey belongs to, found through
    ''' OilSurveyEdited.DRItemItemStamp. The entry is stamped with the current time and the
    ''' application user's signature and position, then saved with UpdateNew without checking the
    ''' result.
    ''' </summary>
    Private Sub procLogInChangeDRItem(ByVal nDRItemItemStamp As String, _
                                     ByVal ChangeDescription As String, _
                                     ByVal FromValue As String, _
                                     ByVal ToValue As String, _
                                     ByVal PictureStatus As String)

        Dim logEntry As New clsLogChangesItem(Vessel.DatabaseConnectionString)
        Dim ElementDRItem As New clsDRItem(OilSurveyEdited.DRItemItemStamp, _
                                           Vessel.DatabaseConnectionString, _
                                           False, False)

        logEntry.ElementItemStamp = ElementDRItem.ItemStamp
        ' The element number joins the item's owner number and count; for example, an owner number
        ' "A12" with count 3 gives "A12 - 3".
        logEntry.ElementNumber = ElementDRItem.OwnerNumber & " - " & ElementDRItem.Count.ToString
        logEntry.ElementDescription = ChangeDescription
        logEntry.LogDateTime = DateTime.Now
        logEntry.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        logEntry.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        logEntry.FromValue = FromValue
        logEntry.ToValue = ToValue
        logEntry.LogPicture = PictureStatus

        logEntry.UpdateNew(False, "")
        ElementDRItem = Nothing
    End Sub

    ''' <summary>
    ''' Help opens either in the application's help window or through the system's default handler,
    ''' depending on the configured viewer. The file is chosen by help language: English or Polish
    ''' are handled, and any other language leaves the help window's file unset or opens nothing in
    ''' the browser path.
    ''' </summary>
    Private Sub cbtHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The help window opens only when ManageFrame allows another window; otherwise the
                ' user is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim myfrmHelp As New frmHelp

                    myfrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myfrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' An on-line setting falls back to the local server when
                            ' TestInternetConnection fails.
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                myfrmHelp.HelpFilesLocation = "Local server"
                            Else
                                myfrmHelp.HelpFilesLocation = "On-line"
                            End If

                            '_____________________________________________________
                            'Choose Help file and change default Welcome files.

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myfrmHelp.HelpFile = "3500_DailyReportSurveys.html"
                                Case "Polish"
                                    myfrmHelp.HelpFile = "3500_DailyReportSurveysPOL.html"
                            End Select

                        Case "Local server"
                            myfrmHelp.HelpFilesLocation = "Local server"
                            '_____________________________________________________
                            'Choose Help file and change default Welcome files.

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myfrmHelp.HelpFile = "3500_DailyReportSurveys.html"
                                Case "Polish"
                                    myfrmHelp.HelpFile = "3500_DailyReportSurveysPOL.html"
                            End Select
                    End Select

                    myfrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", _
                        Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            ' The browser path opens the file directly with Process.Start, without testing the
            ' internet connection.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3500_DailyReportSurveys.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3500_DailyReportSurveysPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3500_DailyReportSurveys.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "3500_DailyReportSurveysPOL.html")
                        End Select
                End Select
        End Select
    End Sub

End Class
