' Dialog for viewing or editing one fuel operation row of a daily report. The caller sets the
' public flag fields before showing it, above all flagOpenMode, flagVesselItemStamp and
' flagConsumptionItemStamp. Load reads the vessel and the operation from the vessel's database,
' then fills the controls and locks or unlocks them by mode. In Edit mode a second copy of the
' operation is kept as a baseline. OK writes the form back, saves it, logs each changed field
' against the daily report item and refreshes the report and detail records. flagCanClose carries
' state from OK to FormClosing, which decides whether the splash is shown.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgFuelConsumptionEdit

    ''' <summary>
    ''' Set False in Load and True only at the end of OK; FormClosing shows SplashUpdated only when
    ''' it is True, so Cancel and a failed save close without the splash.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared against "Edit" and "View"; any other value loads no operation here and leaves the
    ''' controls in their designer state.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Item stamp of the fuel operation that Load reads from the vessel's database.
    ''' </summary>
    Public flagConsumptionItemStamp As String
    ''' <summary>
    ''' Read in Load to fill Vessel, whose connection string and fuel list the rest of the form
    ''' depends on.
    ''' </summary>
    Public flagVesselItemStamp As String
    Public flagDRNumber As String
    ''' <summary>
    ''' flagOVN and flagCVN are copied onto the operation on save only when not empty; VB compares
    ''' Nothing as equal to "", so an unset flag keeps the stored voyage number.
    ''' </summary>
    Public flagOVN As String
    Public flagCVN As String
    Public flagDRType As String
    Public flagDateInitial As DateTime 'unused
    ''' <summary>
    ''' In Edit mode this replaces the loaded OperationDate before the form is filled, so the picker
    ''' starts at this date rather than the stored one.
    ''' </summary>
    Public flagDateFinal As DateTime
    ''' <summary>
    ''' The copy bound to the controls and written back on OK; procRefreshData reads it, so it must
    ''' be set before that runs.
    ''' </summary>
    Public FuelConsumptionEdited As clsDRFuelOperation
    ''' <summary>
    ''' Loaded only in Edit mode and never changed afterwards, so its fields hold the values from
    ''' before editing that OK compares against.
    ''' </summary>
    Public FuelConsumptionEditedGhost As clsDRFuelOperation 'ghost status of the FuelOp to be able to make backup copy
    ''' <summary>
    ''' Created empty here and filled by LoadByItemStamp in Load; it supplies the connection string,
    ''' fuel list, prefix and timetable status used later.
    ''' </summary>
    Private Vessel As New clsVessel(New clsVesselPathCollection)

    Private Sub dlgFuelConsumptionEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' View mode returns before the flag is read or changed, so it never shows the splash.
        If flagOpenMode = "View" Then Exit Sub

        ' e.Cancel is False on both branches, so closing is never blocked; the flag only decides
        ' whether SplashUpdated is shown modally first.
        If flagCanClose = False Then
            flagCanClose = True

            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgFuelConsumptionEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Proper scaling at font size of '125%' ->'120dpi'
        Dim g As Graphics = Me.CreateGraphics()
        ' At 100% scaling only the border style and the bold daily report label are set.
        If g.DpiX = 96.0! Then 'DPI96=100%
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.lblDailyReport.Font = New Font(lblDailyReport.Font.FontFamily, lblDailyReport.Font.Size, FontStyle.Bold)
        Else 'any other DPI than 100%
            ' Each font below is scaled by 100 / DpiX; at 120 DPI the factor is about 0.83, so a
            ' 9.9 pt font becomes 8.25 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100.0F / g.DpiX) 'set font of form to 'Tahoma 8.25'(orig.)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100.0F / g.DpiX, FontStyle.Bold) 'set font of label with bold style
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100.0F / g.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100.0F / g.DpiX)

            Me.cmbFuel.Font = New Font(Me.cmbFuel.Font.FontFamily, Me.cmbFuel.Font.Size * 100.0F / g.DpiX)
            Me.dtpDeliveryDate.Font = New Font(Me.dtpDeliveryDate.Font.FontFamily, Me.dtpDeliveryDate.Font.Size * 100.0F / g.DpiX)

            Me.txtQuantity.Font = New Font(Me.txtQuantity.Font.FontFamily, Me.txtQuantity.Font.Size * 100.0F / g.DpiX)
            Me.txtComments.Font = New Font(Me.txtComments.Font.FontFamily, Me.txtComments.Font.Size * 100.0F / g.DpiX)

            Me.lblDevice.Font = New Font(Me.lblDevice.Font.FontFamily, Me.lblDevice.Font.Size * 100.0F / g.DpiX, FontStyle.Bold)
            Me.lblDailyReport.Font = New Font(Me.lblDailyReport.Font.FontFamily, Me.lblDailyReport.Font.Size * 100.0F / g.DpiX, FontStyle.Bold)
            Me.lblDeliveredBy.Font = New Font(Me.lblDeliveredBy.Font.FontFamily, Me.lblDeliveredBy.Font.Size * 100.0F / g.DpiX)

            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100.0F / g.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100.0F / g.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100.0F / g.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        g.Dispose()

        flagCanClose = False
        ' Must run before any operation is loaded, because the operation's connection string comes
        ' from the vessel.
        Vessel.LoadByItemStamp(flagVesselItemStamp)
        Select Case Me.flagOpenMode
            Case "Edit"
                ' Two separate loads of the same stamp give independent objects, one to edit and
                ' one kept as the before-values for the change log.
                FuelConsumptionEdited = New clsDRFuelOperation(Me.flagConsumptionItemStamp, Me.Vessel.DatabaseConnectionString, False)
                FuelConsumptionEditedGhost = New clsDRFuelOperation(Me.flagConsumptionItemStamp, Me.Vessel.DatabaseConnectionString, False)
                ' The ghost keeps the stored date, so a save logs a date change whenever
                ' flagDateFinal differs from the stored date, even if the user never touches the
                ' picker.
                FuelConsumptionEdited.OperationDate = flagDateFinal
            Case "View"
                FuelConsumptionEdited = New clsDRFuelOperation(Me.flagConsumptionItemStamp, Me.Vessel.DatabaseConnectionString, False)
            Case Else
                'do nothing
        End Select

        ' Controls are filled first, then locked or unlocked by mode.
        procRefreshData()
        procSetUpButtons()
    End Sub

    Private Sub procRefreshData()
        ' Clears marks left by an earlier validation so the refreshed form starts without errors.
        Me.provErrEntry.ClearErrors()
        procRefreshCmbFuels()
        With FuelConsumptionEdited

            Me.lblDevice.Text = .DeviceName
            Me.lblDailyReport.Text = .DRNumber
            Me.dtpDeliveryDate.DateTime = .OperationDate
            Me.lblDeliveredBy.Text = .UserSignature
            Me.cmbFuel.Text = .FuelName
            ' The value is shown in full in the current culture, and cbtOK reads the text back
            ' with CSng, so saving without touching it keeps the stored quantity.
            Me.txtQuantity.Text = .Quantity.ToString("R")
            Me.txtComments.Text = .Comments

            ' Gives the date picker focus as the first field to edit.
            Me.dtpDeliveryDate.Select()
        End With
    End Sub

    Private Sub procSetUpButtons()
        ' Edit unlocks and View locks the same four data controls.
        Select Case flagOpenMode
            Case "Edit"
                dtpDeliveryDate.Enabled = True
                cmbFuel.Enabled = True
                txtQuantity.ReadOnly = False
                txtComments.ReadOnly = False
            Case "View"
                dtpDeliveryDate.Enabled = False
                cmbFuel.Enabled = False
                txtQuantity.ReadOnly = True
                txtComments.ReadOnly = True
            Case Else 'do nothing
        End Select
    End Sub

    Private Sub procRefreshCmbFuels()
        With cmbFuel
            .Properties.Items.Clear()

            ' Walks the vessel fuels in collection order; a fuel is offered only if at least one
            ' of its five Refers flags is True.
            For index As Integer = 0 To Vessel.VesselFuels.FuelsCollection.Count - 1
                Dim tmpFuel As clsFuel = Vessel.VesselFuels.FuelsCollection.ElementAt(index).Value
                If tmpFuel.MERefers = True OrElse tmpFuel.AERefers = True OrElse tmpFuel.BoilerRefers = True OrElse tmpFuel.IncineratorRefers = True OrElse tmpFuel.OtherRefers = True Then
                    .Properties.Items.Add(tmpFuel.FuelName)
                End If
                tmpFuel = Nothing
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reads the message the validators left on the error provider; a non-empty message counts as
    ''' True, is shown with the text appended, and focus moves to that control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If Me.provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' cancel_event is passed ByVal, so it acts as a local flag: the caller's e.Cancel keeps its
    ''' value and focus can still leave; only the error provider records the result, for
    ''' funIsInvalidField to find.
    ''' </summary>
    Private Sub procValidateTxtNumberDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' IsNumeric follows the current culture; an empty box is not numeric and gets the error.
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Marks the box when it is empty or when IsCharInString finds '.' or ','; for example "12"
    ''' passes and "12.5" is marked.
    ''' </summary>
    Private Sub procValidateTxtFormatDXSpecial01(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If IsCharInString(".", myTextBox.Text) Then
            cancel_event = True
        End If

        If IsCharInString(",", myTextBox.Text) Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "'.' and ',' not alowed!")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Only zero length is rejected; text made of spaces alone passes.
    ''' </summary>
    Private Sub procValidateMemoNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.MemoEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' The text is checked, not the selected index, so any non-empty text passes.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub


    Private Sub cmbFuel_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmbFuel.Validating
        ' e.Cancel goes in by value, so the result lives only in the error provider.
        procValidateCmbNoEmptyDX(Me.cmbFuel, e.Cancel)
    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Lets through control keys such as Backspace, digits and punctuation such as '.', ',' and
        ' '-'; letters, spaces and '+' are dropped, and Validating still checks the whole value
        ' with IsNumeric.
        If Not (Char.IsControl(e.KeyChar)) And Not (Char.IsDigit(e.KeyChar)) And Not (Char.IsPunctuation(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtQuantity_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtQuantity.Validating
        procValidateTxtNumberDX(Me.txtQuantity, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        'OK button click if invalid fields - 
        'prevent repeating InvalidFields(isInvalidField) procedure one after another
        Me.cmbFuel.Focus()
        ' Moving focus into the combo and straight out to the Help button raises its Validating
        ' event, so the error provider is current even if the user never visited the field.
        Me.cbtHelp.Focus()
        If Me.funIsInvalidField(Me.cmbFuel) Then Return False

        Me.txtQuantity.Focus()
        Me.cbtHelp.Focus()
        ' Fields are checked in order, fuel then quantity, and the first invalid one stops the
        ' save with a single message.
        If Me.funIsInvalidField(Me.txtQuantity) Then Return False

        Return True
    End Function

    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose is still False here, so the form closes without saving and without the
        ' splash.
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
        If Me.flagOpenMode = "View" Then Exit Sub
        If Not Me.funValidateControls Then Exit Sub

        With FuelConsumptionEdited
            Select Case flagOpenMode
                Case "Edit"
                    .OperationDate = Me.dtpDeliveryDate.DateTime
                    ' The signature is replaced by the current user's on every save.
                    .UserSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                    .FuelName = cmbFuel.Text
                    ' CSng parses with the current culture, the same culture ToString used to
                    ' display the value.
                    .Quantity = CSng(txtQuantity.Text)
                    .Comments = txtComments.Text


                    If flagOVN <> "" Then .OwnerVoyageNumber = flagOVN
                    If flagCVN <> "" Then .ChartererVoyageNumber = flagCVN

                    'update edit:
                    If .UpdateEdit(False, "") <> 1 Then
                        ' Any result other than 1 counts as not saved. No change log or report
                        ' update is written, and the dialog closes without the splash.
                        XtraMessageBox.Show("Consumption not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Close()
                        Exit Sub
                    Else
                        ' Report recording

                        If FuelConsumptionEdited.OperationDate <> FuelConsumptionEditedGhost.OperationDate Then
                            ' Each changed field writes its own log row with before and after
                            ' values as text; the description uses the new fuel name because
                            ' .FuelName is already updated. Signature and voyage numbers are not
                            ' compared.
                            procLogInChangeDRItem(.DRItemItemStamp, "Fuel delivery - fuel " & .FuelName & " operation date changed", FuelConsumptionEditedGhost.OperationDate.ToString, FuelConsumptionEdited.OperationDate.ToString, "0")
                        End If

                        If FuelConsumptionEdited.FuelName <> FuelConsumptionEditedGhost.FuelName Then
                            procLogInChangeDRItem(.DRItemItemStamp, "Fuel delivery - fuel " & .FuelName & " fuel name changed", FuelConsumptionEditedGhost.FuelName.ToString, FuelConsumptionEdited.FuelName.ToString, "0")
                        End If

                        ' Quantities compare as Single, so a quantity saved untouched through the
                        ' round-trip text logs nothing.
                        If FuelConsumptionEdited.Quantity <> FuelConsumptionEditedGhost.Quantity Then
                            procLogInChangeDRItem(.DRItemItemStamp, "Fuel delivery - fuel " & .FuelName & " quantity changed", FuelConsumptionEditedGhost.Quantity.ToString, FuelConsumptionEdited.Quantity.ToString, "0")
                        End If

                        If FuelConsumptionEdited.Comments <> FuelConsumptionEditedGhost.Comments Then
                            procLogInChangeDRItem(.DRItemItemStamp, "Fuel delivery - fuel " & .FuelName & " comments changed", FuelConsumptionEditedGhost.Comments.ToString, FuelConsumptionEdited.Comments.ToString, "0")
                        End If

                        'DailyReport Record
                        Dim tmpDR As New clsDR(Vessel.VesselStatus.IsTimetableVessel, .DRNumber, Me.Vessel.VesselPrefix, Me.Vessel.DatabaseConnectionString)
                        Dim tmpDRReportItem As New cls_EngineeringReportReportItem(tmpDR)
                        tmpDRReportItem.UpdateEdit(False, "") 'mode db, silence mode no

                        'DailyReportDetail Record
                        Dim tmpDRItem As New clsDRItem(.DRItemItemStamp, Vessel.DatabaseConnectionString, False, False)
                        ' The detail record takes its status from the header of the report loaded
                        ' just above.
                        Dim tmpDRDetailItem As New cls_EngineeringReportDetailItem(tmpDRItem, tmpDR.DRHeader.Status)
                        tmpDRDetailItem.UpdateEdit(False, "") 'mode db, silence mode no
                    End If
                Case Else

            End Select
        End With
        ' Also reached for modes other than Edit, which save nothing but still close through the
        ' splash branch of FormClosing.
        flagCanClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one change-log row. The item is loaded afresh from
    ''' FuelConsumptionEdited.DRItemItemStamp on each call, so a save with four changed fields loads
    ''' it four times.
    ''' </summary>
    Private Sub procLogInChangeDRItem(ByVal nDRItemItemStamp As String, ByVal ChangeDescription As String, ByVal FromValue As String, ByVal ToValue As String, PictureStatus As String)
        Dim tmpLog As New clsLogChangesItem(Vessel.DatabaseConnectionString)
        Dim tmpDRItem As New clsDRItem(FuelConsumptionEdited.DRItemItemStamp, Vessel.DatabaseConnectionString, False, False)

        'fill data for record
        tmpLog.ElementItemStamp = tmpDRItem.ItemStamp
        ' For example OwnerNumber "A12" and Count 3 give "A12 - 3".
        tmpLog.ElementNumber = tmpDRItem.OwnerNumber & " - " & tmpDRItem.Count.ToString
        tmpLog.ElementDescription = ChangeDescription
        ' Local time of the save, not the operation date.
        tmpLog.LogDateTime = DateTime.Now
        tmpLog.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        tmpLog.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        tmpLog.FromValue = FromValue
        tmpLog.ToValue = ToValue
        ' Every caller passes "0".
        tmpLog.LogPicture = PictureStatus
        'run to create log record
        tmpLog.UpdateNew(False, "") 'mode db, silence mode no

        tmpDRItem = Nothing
    End Sub

    Private Sub cbtHelp_Click(sender As Object, e As EventArgs) Handles cbtHelp.Click
        ' HelpFilesViewer picks the frmHelp window or the shell's handler; any other value does
        ' nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another Help window may open; when it refuses, the
                ' user is told and nothing opens.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim myHelp As New IXNOVO.frmHelp
                    myHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When the connection test fails, the viewer falls back to the local
                            ' server but still uses the same language file.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myHelp.HelpFilesLocation = "Local server"
                            Else
                                myHelp.HelpFilesLocation = "On-line"
                            End If

                            ' Only English and Polish set a file; any other language leaves
                            ' HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelp.HelpFile = "3400_DailyReportDeliveries.html"
                                Case "Polish"
                                    myHelp.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                            End Select
                        Case "Local server"
                            myHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelp.HelpFile = "3400_DailyReportDeliveries.html"
                                Case "Polish"
                                    myHelp.HelpFile = "3400_DailyReportDeliveriesPOL.html"
                            End Select
                    End Select
                    ' Shown modeless, so the help window stays open beside the dialog.
                    myHelp.Show() 'to enable event Help.Navigator.Navigate " in Help
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' The browser path has no connection test, and the local path is the help
                ' directory joined directly with the file name, so HelpDirectoryLocal needs its
                ' own trailing separator.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3400_DailyReportDeliveries.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3400_DailyReportDeliveriesPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveries.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3400_DailyReportDeliveriesPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
