' Implements a dialog for creating, editing or viewing one parts transfer between vessels. The
' constructor stores the clsMATransfer, the vessel and the open mode. Load scales fonts, fills the
' editors through procGetTransferData and then locks or unlocks them through procSetUpButtons;
' flagLoadingData stays True until then, so change handlers ignore the filling. OK validates the
' editors through the error provider, writes them back into the same transfer object and saves it
' with UpdateNew or UpdateEdit. In some cases it also logs a stock transaction and lowers the
' part's stock, then refreshes the window that opened the dialog. flagCanClose, set before
' closing, decides whether the Closing handler shows the splash.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports IXNOVO.modCls

''' <summary>
''' Modal dialog bound to a single transfer; it owns no data of its own, and every save goes through
''' the transfer object it was given.
''' </summary>
Public Class dlgTransferPARTNewEdit

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Read by the Closing handler. False lets a close go through without the splash and flips the
    ''' flag to True. True, which cbtOK sets after a save or in View mode, shows SplashUpdated
    ''' before closing.
    ''' </summary>
    Public flagCanClose As Boolean = False 'can close for
    ''' <summary>
    ''' True from before InitializeComponent until the end of Load. It stops
    ''' cmbTransferType_SelectedIndexChanged and lookupToVessel_EditValueChanged from clearing the
    ''' department, changing the checkbox or rerunning procSetUpButtons while values are loaded.
    ''' </summary>
    Public flagLoadingData As Boolean = False
    ''' <summary>
    ''' The code branches on "New", "Edit" and "View"; the value also appears in the window title.
    ''' With any other value, procSetUpButtons keeps its defaults and cbtOK saves nothing but still
    ''' closes.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Chooses which window is refreshed after a successful save: "TransfersManager",
    ''' "ComponentsManager", "AlertControl" or "EventsManager". Any other value refreshes nothing.
    ''' </summary>
    Public flagOpenFrom As String

    ''' <summary>
    ''' The caller's transfer object. cbtOK writes the editor values straight into it before saving,
    ''' so the caller's instance holds the new values even when UpdateNew or UpdateEdit does not
    ''' return 1.
    ''' </summary>
    Private TransferEdited As clsMATransfer
    ''' <summary>
    ''' Supplies the database language, the connection string for the lookups, the vessel name used
    ''' to find the components manager, and the ItemStamp that keys this vessel's frames.
    ''' </summary>
    Private Vessel As clsVessel

    ''' <summary>
    ''' flagLoadingData is raised before InitializeComponent so that any change events fired while
    ''' the designer sets initial values are ignored. Load clears it again.
    ''' </summary>
    Public Sub New(ByRef nTransferEdited As clsMATransfer, ByVal nVessel As clsVessel, ByVal nOpenMode As String, ByVal nOpenFrom As String)

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        flagCanClose = False

        flagOpenMode = nOpenMode
        flagOpenFrom = nOpenFrom

        Vessel = nVessel
        TransferEdited = nTransferEdited

        ' Only "Polish" and "English" set a spell checker culture; any other language keeps the
        ' culture set in the designer.
        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"
                Dim culture As New Globalization.CultureInfo("pl-PL")
                Me.SpellCheckerPOL.Culture = culture

            Case "English"
                Dim culture As New Globalization.CultureInfo("en-US")
                Me.SpellCheckerPOL.Culture = culture

        End Select


    End Sub


    ''' <summary>
    ''' Refreshes the main form each time this dialog loses focus.
    ''' </summary>
    Private Sub dlgTransferPARTNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub
    ''' <summary>
    ''' SaveFormSize stores the size that GetFormSize restores in Load. The ManageFrame "Close" call
    ''' reports the TRANDLG frame for this vessel as closed to the main form's frame manager.
    ''' </summary>
    Private Sub dlgTransferPARTNewEdit_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "TRANDLG" & Me.Vessel.ItemStamp, 1, "New")
    End Sub

    ''' <summary>
    ''' Neither branch cancels the close; the flag only decides whether the splash appears. A first
    ''' close with the flag False comes from Cancel, the window button or a failed save; it flips
    ''' the flag to True and closes without a splash. After cbtOK sets it True, SplashUpdated is
    ''' shown modally before the dialog closes.
    ''' </summary>
    Private Sub dlgTransferPARTNewEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
            Exit Sub
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
            Exit Sub
        End If
        Exit Sub

    End Sub

#Region "CONTROLS"

    ''' <summary>
    ''' The order matters. procSetUpButtons reads cmbTransferType.Text, which procGetTransferData
    ''' fills. flagLoadingData is cleared only after both have run, so their own edits do not
    ''' trigger the change handlers.
    ''' </summary>
    Private Sub dlgTransferPARTNewEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim LocalGFX As Graphics = Me.CreateGraphics()
        ' Each font becomes size*100/DpiX. At 120 DPI a 9 pt font becomes 9*100/120 = 7.5 pt. The
        ' 96 DPI case is skipped because the formula would give 9.375 pt there. Both branches set
        ' the same fixed border.
        If LocalGFX.DpiX <> 96 Then
            Me.Font = New Drawing.Font(Me.Font.FontFamily, ((Me.Font.Size * 100) / LocalGFX.DpiX))
            Me.lblHeader.Font = New Drawing.Font(Me.lblHeader.Font.FontFamily, ((Me.lblHeader.Font.Size * 100) / LocalGFX.DpiX), FontStyle.Bold)
            Me.cbtOK.Font = New Drawing.Font(Me.cbtOK.Font.FontFamily, ((Me.cbtOK.Font.Size * 100) / LocalGFX.DpiX))
            Me.cbtCancel.Font = New Drawing.Font(Me.cbtCancel.Font.FontFamily, ((Me.cbtCancel.Font.Size * 100) / LocalGFX.DpiX))

            Me.txtCatalogueNumber.Font = New Drawing.Font(Me.txtCatalogueNumber.Font.FontFamily, ((Me.txtCatalogueNumber.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtCodeNumber.Font = New Drawing.Font(Me.txtCodeNumber.Font.FontFamily, ((Me.txtCodeNumber.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtComponentNumber.Font = New Drawing.Font(Me.txtComponentNumber.Font.FontFamily, ((Me.txtComponentNumber.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtFromVessel.Font = New Drawing.Font(Me.txtFromVessel.Font.FontFamily, ((Me.txtFromVessel.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtFromVesselDepartment.Font = New Drawing.Font(Me.txtFromVesselDepartment.Font.FontFamily, ((Me.txtFromVesselDepartment.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtOwnerNumber.Font = New Drawing.Font(Me.txtOwnerNumber.Font.FontFamily, ((Me.txtOwnerNumber.Font.Size * 100) / LocalGFX.DpiX))

            Me.txtTranferredBy.Font = New Drawing.Font(Me.txtTranferredBy.Font.FontFamily, ((Me.txtTranferredBy.Font.Size * 100) / LocalGFX.DpiX))

            Me.txtPartReturnedUnit.Font = New Drawing.Font(Me.txtPartReturnedUnit.Font.FontFamily, ((Me.txtPartReturnedUnit.Font.Size * 100) / LocalGFX.DpiX))
            Me.txtPartTransferredUnit.Font = New Drawing.Font(Me.txtPartTransferredUnit.Font.FontFamily, ((Me.txtPartTransferredUnit.Font.Size * 100) / LocalGFX.DpiX))

            Me.lookupToVessel.Font = New Drawing.Font(Me.lookupToVessel.Font.FontFamily, ((Me.lookupToVessel.Font.Size * 100) / LocalGFX.DpiX))
            Me.lookupToVesselDepartment.Font = New Drawing.Font(Me.lookupToVesselDepartment.Font.FontFamily, ((Me.lookupToVesselDepartment.Font.Size * 100) / LocalGFX.DpiX))

            Me.dtpReturnDate.Font = New Drawing.Font(Me.dtpReturnDate.Font.FontFamily, ((Me.dtpReturnDate.Font.Size * 100) / LocalGFX.DpiX))
            Me.dtpTransferDate.Font = New Drawing.Font(Me.dtpTransferDate.Font.FontFamily, ((Me.dtpTransferDate.Font.Size * 100) / LocalGFX.DpiX))

            Me.memTransferRemarks.Font = New Drawing.Font(Me.memTransferRemarks.Font.FontFamily, ((Me.memTransferRemarks.Font.Size * 100) / LocalGFX.DpiX))

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Releases the Graphics object obtained from CreateGraphics, which was needed only to read
        ' the DPI.
        LocalGFX.Dispose()

        GetFormSize(Me, True)

        procGetTransferData()

        procSetUpButtons()
        Me.flagLoadingData = False

    End Sub

    ''' <summary>
    ''' Maps the stored codes ("WithReturn", "NonReturn", "SparePart", "Consumable") to the display
    ''' texts of the combos. procSetUpButtons, the combo change handler, validation and cbtOK all
    ''' compare against these exact texts, so they must stay identical. An unknown code leaves the
    ''' combo text as the designer set it.
    ''' </summary>
    Private Sub procGetTransferData()

        Dim TransferVesselLocationList As New clsMATransferLocationList
        Dim VesselsLocationList As New clsMATransferLocationList

        With TransferEdited

            Select Case .TransferType
                Case "WithReturn"
                    Me.cmbTransferType.Text = "Transfer - with return"
                Case "NonReturn"
                    Me.cmbTransferType.Text = "Transfer - non return (out of stock)"
            End Select

            Select Case .TransferItemType
                Case "SparePart"
                    Me.cmbTransferItemType.Text = "Spare part"
                Case "Consumable"
                    Me.cmbTransferItemType.Text = "Consumable"
            End Select

            Me.txtFromVessel.Text = .LocationVesselNameFrom
            Me.txtFromVesselDepartment.Text = .LocationVesselDepartmentFrom

            ' The destination vessel list is built by GetVesselsNames with True and the current
            ' vessel name. The department list is loaded for the stored destination vessel before
            ' its EditValue is set. This is needed because lookupToVessel_EditValueChanged does
            ' nothing while flagLoadingData is True.
            Me.lookupToVessel.Properties.DataSource = VesselsLocationList.GetVesselsNames(True, Me.Vessel.VesselName, Me.Vessel.VesselsConnectionString)
            Me.lookupToVessel.Refresh()
            Me.lookupToVessel.EditValue = .LocationVesselNameTo

            Me.lookupToVesselDepartment.Properties.DataSource = TransferVesselLocationList.GetDepartmentsNames(Me.Vessel.VesselsConnectionString, .LocationVesselNameTo)
            Me.lookupToVesselDepartment.Refresh()
            Me.lookupToVesselDepartment.EditValue = .LocationVesselDepartmentTo

            Me.txtTranferredBy.Text = .TransferUserSignature
            Me.dtpTransferDate.EditValue = .TransferDate

            Me.txtComponentNumber.Text = .PartTransferred.ComponentNumber
            Me.txtCodeNumber.Text = .PartTransferred.CodeNumber
            Me.txtCatalogueNumber.Text = .PartTransferred.CatalogNumber
            Me.txtOwnerNumber.Text = .PartTransferred.OwnerCodeNumber
            ' Polish reads ComponentTitleUni and UnitTitle, English reads the Eng variants. Both
            ' unit boxes show the same unit, and any other language leaves the title and units
            ' empty.
            Select Case Me.Vessel.VesselStatus.DBLanguage

                Case "Polish"

                    Me.memoPartTransferredTitle.Text = .PartTransferred.ComponentTitleUni
                    Me.txtPartTransferredUnit.Text = .PartTransferred.Unit.UnitTitle
                    Me.txtPartReturnedUnit.Text = .PartTransferred.Unit.UnitTitle

                Case "English"

                    Me.memoPartTransferredTitle.Text = .PartTransferred.ComponentTitleEng
                    Me.txtPartTransferredUnit.Text = .PartTransferred.Unit.UnitTitleEng
                    Me.txtPartReturnedUnit.Text = .PartTransferred.Unit.UnitTitleEng

            End Select

            Me.spinQuantityTransferred.EditValue = .QuantityTransfered
            Me.spinQuantityReturned.EditValue = .QuantityReturned
            ' The checkbox mirrors whether the status is "Filed". cbtOK derives the saved status
            ' from this box, so a status that is not "Filed" loads unchecked.
            Me.chkReturnCompleted.Checked = (.Status = "Filed")

            ' When the flag is False the return date editor keeps its designer value. For a
            ' with-return transfer, funValidateControls still compares that value with the
            ' transfer date.
            If .IsTransferReturnDate = True Then
                Me.dtpReturnDate.EditValue = .ReturnDate
            End If

            Me.memTransferRemarks.Text = .Remarks

        End With

    End Sub

    ''' <summary>
    ''' SecurityOption packs the transfer type and status into one number. The tens digit is the
    ''' type (0 for non-return, 10 for with-return) and the units digit is the status (Active 1,
    ''' Filed 2, Canceled 3). For example, with-return Filed gives 10+2 = 12. Every editor is first
    ''' reset to a baseline, then overridden for the open mode and code. The routine is rerun
    ''' whenever the type combo changes.
    ''' </summary>
    Private Sub procSetUpButtons()

        Dim SecurityOption As Integer = 0

        ' Window title is "Transfer: " plus component number, localized title and open mode in
        ' brackets; other languages leave the designer title.
        Select Case Me.Vessel.VesselStatus.DBLanguage

            Case "Polish"
                Me.Text = "Transfer: " & Me.TransferEdited.PartTransferred.ComponentNumber & " " & Me.TransferEdited.PartTransferred.ComponentTitleUni & " - [" & Me.flagOpenMode & "]"

            Case "English"
                Me.Text = "Transfer: " & Me.TransferEdited.PartTransferred.ComponentNumber & " " & Me.TransferEdited.PartTransferred.ComponentTitleEng & " - [" & Me.flagOpenMode & "]"

        End Select

        ' Switches on the combo text rather than TransferEdited.TransferType, so choosing another
        ' type before saving changes the code. An unknown status adds nothing: with-return gives
        ' 10, which matches no case and keeps the baseline.
        Select Case Me.cmbTransferType.Text

            Case "Transfer - non return (out of stock)"
                SecurityOption += 0

                Select Case Me.TransferEdited.Status
                    Case "Active"
                        SecurityOption += 1
                    Case "Filed"
                        SecurityOption += 2
                    Case "Canceled"
                        SecurityOption += 3
                End Select

            Case "Transfer - with return"
                SecurityOption += 10

                Select Case Me.TransferEdited.Status
                    Case "Active"
                        SecurityOption += 1
                    Case "Filed"
                        SecurityOption += 2
                    Case "Canceled"
                        SecurityOption += 3
                End Select

        End Select


        ' Baseline applied on every call, so rerunning after a type change starts from the same
        ' state. Any mode and code pair without its own case keeps these values, for example New
        ' with code 12, where both quantities are editable up to 999999.
        Me.cmbTransferType.ReadOnly = False
        Me.cmbTransferItemType.ReadOnly = True

        Me.txtFromVessel.ReadOnly = True
        Me.txtFromVesselDepartment.ReadOnly = True

        Me.lookupToVessel.ReadOnly = False
        Me.lookupToVesselDepartment.ReadOnly = False
        Me.txtTranferredBy.ReadOnly = True
        Me.dtpTransferDate.ReadOnly = False

        Me.txtComponentNumber.ReadOnly = True
        Me.txtCodeNumber.ReadOnly = True
        Me.txtCatalogueNumber.ReadOnly = True
        Me.txtOwnerNumber.ReadOnly = True


        Me.memoPartTransferredTitle.ReadOnly = True

        Me.txtPartTransferredUnit.ReadOnly = True
        Me.txtPartReturnedUnit.ReadOnly = True

        Me.spinQuantityTransferred.ReadOnly = False
        Me.spinQuantityTransferred.Properties.MaxValue = 999999

        Me.memTransferRemarks.ReadOnly = False

        Me.spinQuantityReturned.ReadOnly = False
        Me.spinQuantityReturned.Properties.MaxValue = 999999

        Me.dtpReturnDate.ReadOnly = False
        Me.chkReturnCompleted.ReadOnly = False


        ' "New" handles only Active codes 1 and 11. Both cap the transferred quantity at stock and
        ' lock the returned quantity and the checkbox. Only with-return leaves the return date
        ' editable.
        Select Case Me.flagOpenMode

            Case "New"


                Select Case SecurityOption

                    Case 1 'TFNRA

                        Me.cmbTransferType.ReadOnly = False
                        Me.lookupToVessel.ReadOnly = False
                        Me.lookupToVesselDepartment.ReadOnly = False
                        Me.dtpTransferDate.ReadOnly = False
                        Me.spinQuantityTransferred.ReadOnly = False
                        ' A new transfer cannot exceed the stock currently held;
                        ' procValidateSpinInRangeDX reports larger values at OK. With InStock 5,
                        ' entering 7 is rejected.
                        Me.spinQuantityTransferred.Properties.MaxValue = Me.TransferEdited.PartTransferred.InStock
                        Me.memTransferRemarks.ReadOnly = False
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                    Case 11 'TVWRA

                        Me.cmbTransferType.ReadOnly = False
                        Me.lookupToVessel.ReadOnly = False
                        Me.lookupToVesselDepartment.ReadOnly = False
                        Me.dtpTransferDate.ReadOnly = False
                        Me.spinQuantityTransferred.ReadOnly = False
                        Me.spinQuantityTransferred.Properties.MaxValue = Me.TransferEdited.PartTransferred.InStock
                        Me.memTransferRemarks.ReadOnly = False
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = False
                        Me.chkReturnCompleted.ReadOnly = True

                End Select

            ' In "Edit", Active transfers (1, 11) stay partly editable with the destination
            ' locked; Filed and Canceled ones (2, 3, 12, 13) are fully read-only.
            Case "Edit"


                Select Case SecurityOption

                    Case 1 'TFNRA

                        Me.cmbTransferType.ReadOnly = False
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = False
                        Me.spinQuantityTransferred.ReadOnly = False
                        ' The cap adds back the quantity already on this transfer. With InStock 5
                        ' and 3 transferred the cap is 8. For an Active non-return transfer, cbtOK
                        ' then subtracts only the difference, so raising 3 to 8 lowers stock by 5,
                        ' down to 0.
                        Me.spinQuantityTransferred.Properties.MaxValue = Me.TransferEdited.PartTransferred.InStock + CInt(Me.TransferEdited.QuantityTransfered)
                        Me.memTransferRemarks.ReadOnly = False
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                    ' Filed and Canceled non-return transfers (2 and 3) get identical fully
                    ' read-only states.
                    Case 2 'TFNRF

                        Me.cmbTransferType.ReadOnly = True
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = True
                        Me.spinQuantityTransferred.ReadOnly = True
                        Me.memTransferRemarks.ReadOnly = True
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                    Case 3 'TFNRV

                        Me.cmbTransferType.ReadOnly = True
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = True
                        Me.spinQuantityTransferred.ReadOnly = True
                        Me.memTransferRemarks.ReadOnly = True
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                    ' Only an Active with-return transfer lets the returned quantity, return date
                    ' and Return completed box be edited.
                    Case 11 'TVWRA

                        Me.cmbTransferType.ReadOnly = False
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = False
                        Me.spinQuantityTransferred.ReadOnly = False
                        Me.spinQuantityTransferred.Properties.MaxValue = Me.TransferEdited.PartTransferred.InStock + CInt(Me.TransferEdited.QuantityTransfered)
                        Me.memTransferRemarks.ReadOnly = False
                        Me.spinQuantityReturned.ReadOnly = False
                        Me.dtpReturnDate.ReadOnly = False
                        Me.chkReturnCompleted.ReadOnly = False
                        ' Returned quantity is capped at the transferred value present when this
                        ' routine runs. It is recalculated only when procSetUpButtons runs again,
                        ' that is on a type change.
                        Me.spinQuantityReturned.Properties.MaxValue = CInt(spinQuantityTransferred.EditValue)

                    Case 12 'TVWRF

                        Me.cmbTransferType.ReadOnly = True
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = True
                        Me.spinQuantityTransferred.ReadOnly = True
                        Me.memTransferRemarks.ReadOnly = True
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                    Case 13 'TVWRV

                        Me.cmbTransferType.ReadOnly = True
                        Me.lookupToVessel.ReadOnly = True
                        Me.lookupToVesselDepartment.ReadOnly = True
                        Me.dtpTransferDate.ReadOnly = True
                        Me.spinQuantityTransferred.ReadOnly = True
                        Me.memTransferRemarks.ReadOnly = True
                        Me.spinQuantityReturned.ReadOnly = True
                        Me.dtpReturnDate.ReadOnly = True
                        Me.chkReturnCompleted.ReadOnly = True

                End Select

            ' View locks every editable control whatever the code, leaving OK to just close.
            Case "View"

                Me.cmbTransferType.ReadOnly = True
                Me.lookupToVessel.ReadOnly = True
                Me.lookupToVesselDepartment.ReadOnly = True
                Me.dtpTransferDate.ReadOnly = True
                Me.spinQuantityTransferred.ReadOnly = True
                Me.memTransferRemarks.ReadOnly = True

                Me.spinQuantityReturned.ReadOnly = True
                Me.dtpReturnDate.ReadOnly = True
                Me.chkReturnCompleted.ReadOnly = True

        End Select


    End Sub

    ''' <summary>
    ''' Skipped while loading. Choosing non-return ticks Return completed, so OK will file the
    ''' transfer. Choosing with-return ticks it only when returned equals transferred and
    ''' transferred is above zero: 4 of 4 ticks it, 2 of 4 or 0 of 0 clears it. procSetUpButtons
    ''' then reruns so the locks match the new type.
    ''' </summary>
    Private Sub cmbTransferType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTransferType.SelectedIndexChanged

        If Me.flagLoadingData = False Then

            Select Case Me.cmbTransferType.Text

                Case "Transfer - non return (out of stock)"

                    Me.chkReturnCompleted.Checked = True

                Case "Transfer - with return"

                    If Me.spinQuantityReturned.Value = Me.spinQuantityTransferred.Value And Me.spinQuantityTransferred.Value > 0 Then
                        Me.chkReturnCompleted.Checked = True
                    Else
                        Me.chkReturnCompleted.Checked = False
                    End If

            End Select

            procSetUpButtons()
        End If

    End Sub

    ''' <summary>
    ''' A new destination vessel invalidates the chosen department. The department is cleared and
    ''' its list reloaded for the selected vessel. This is skipped while loading so the stored
    ''' department survives.
    ''' </summary>
    Private Sub lookupToVessel_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lookupToVessel.EditValueChanged

        If Me.flagLoadingData = False Then
            Me.lookupToVesselDepartment.EditValue = ""
            Dim VesselsLocationList As New clsMATransferLocationList
            Me.lookupToVesselDepartment.Properties.DataSource = VesselsLocationList.GetDepartmentsNames(Me.Vessel.VesselsConnectionString, Convert.ToString(Me.lookupToVessel.EditValue))
            Me.lookupToVesselDepartment.Refresh()
        End If
    End Sub

#End Region

#Region "VALIDATING"


    ''' <summary>
    ''' Reads the error text that a Validating handler left on the control in provErrEntry.
    ''' Non-empty text is shown in a message, focus returns to the control and True is returned.
    ''' funValidateControls uses the result to stop the save.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' cancel_event is a local copy, so assigning it does not cancel the Validating event and focus
    ''' may still leave the control. The outcome is kept only as error text on provErrEntry, which
    ''' is cleared again once the combo has text.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)

        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If

    End Sub

    ''' <summary>
    ''' Same rule as for combos: empty lookup text records "Empty field not alowed !", any text
    ''' clears the error.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmbGrid As DevExpress.XtraEditors.LookUpEdit, ByVal cancel_event As Boolean)

        If myCmbGrid.Text.Length = 0 Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(myCmbGrid, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmbGrid, "")
        End If

    End Sub

    ''' <summary>
    ''' Compares against the MinValue and MaxValue set by procSetUpButtons at that moment. For
    ''' example, in Edit with InStock 5 and 3 already transferred, 9 exceeds the cap of 8 and
    ''' records "Value out of range!".
    ''' </summary>
    Private Sub procValidateSpinInRangeDX(ByVal mySpin As DevExpress.XtraEditors.SpinEdit, ByVal cancel_event As Boolean)

        If (mySpin.Value < mySpin.Properties.MinValue) Or (mySpin.Value > mySpin.Properties.MaxValue) Then
            cancel_event = True
        End If

        If cancel_event Then
            Me.provErrEntry.SetError(mySpin, "Value out of range!")
        Else
            Me.provErrEntry.SetError(mySpin, "")
        End If

    End Sub

    ''' <summary>
    ''' Each Validating handler only forwards its control to the matching helper; none of them
    ''' blocks leaving the field.
    ''' </summary>
    Private Sub cmbTransferType_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbTransferType.Validating
        Call procValidateCmbNoEmptyDX(Me.cmbTransferType, e.Cancel)
    End Sub

    Private Sub cmbTransferItemType_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbTransferItemType.Validating
        Call procValidateCmbNoEmptyDX(Me.cmbTransferItemType, e.Cancel)
    End Sub

    Private Sub lookupToVessel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lookupToVessel.Validating
        Call procValidateCmbGridNoEmptyDX(Me.lookupToVessel, e.Cancel)
    End Sub

    Private Sub lookupToVesselDepartment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles lookupToVesselDepartment.Validating
        Call procValidateCmbGridNoEmptyDX(Me.lookupToVesselDepartment, e.Cancel)
    End Sub

    Private Sub spinQuantityTransferred_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles spinQuantityTransferred.Validating
        Call procValidateSpinInRangeDX(Me.spinQuantityTransferred, e.Cancel)
    End Sub

#End Region

#Region "OPERATIONS"

    ''' <summary>
    ''' Each control gets focus and then btnHelp takes it, so leaving the control fires its
    ''' Validating handler and refreshes provErrEntry before the check. Checking stops at the first
    ''' invalid control, which keeps focus. The date rule runs last.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        Me.cmbTransferType.Focus() : Me.btnHelp.Focus()
        If funIsInvalidField(Me.cmbTransferType) = True Then
            Return False
        End If

        Me.cmbTransferItemType.Focus() : Me.btnHelp.Focus()
        If funIsInvalidField(Me.cmbTransferItemType) = True Then
            Return False
        End If

        Me.lookupToVessel.Focus() : Me.btnHelp.Focus()
        If funIsInvalidField(Me.lookupToVessel) = True Then
            Return False
        End If

        Me.lookupToVesselDepartment.Focus() : Me.btnHelp.Focus()
        If funIsInvalidField(Me.lookupToVesselDepartment) = True Then
            Return False
        End If

        Me.spinQuantityTransferred.Focus() : Me.btnHelp.Focus()
        If funIsInvalidField(Me.spinQuantityTransferred) = True Then
            Return False
        End If

        ' Compares date parts only, so a return later on the same day as the transfer passes. The
        ' check applies only to with-return; non-return ignores the return date.
        If Me.dtpReturnDate.DateTime.Date < Me.dtpTransferDate.DateTime.Date And Me.cmbTransferType.Text = "Transfer - with return" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Return date cannot be earlier than transfer date.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        Return True

    End Function

    ''' <summary>
    ''' HelpFilesViewer chooses the viewer. "Help viewer" opens a frmHelp only if the frame manager
    ''' grants a "Help" frame. For "On-line" it falls back to the local server when
    ''' TestInternetConnection returns False. "Web browser" passes the page path to Process.Start.
    ''' With an unknown language no help file is chosen.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"
                Dim ItemStamp As String = "Help"
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", ItemStamp, 1, "View") = True Then
                    Dim NewMDI As New frmHelp
                    NewMDI.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    NewMDI.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                NewMDI.HelpFilesLocation = "Local server"
                            Else
                                NewMDI.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewMDI.HelpFile = "16000_TransfersNewEditDelete.html"
                                Case "Polish"
                                    NewMDI.HelpFile = "16000_TransfersNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            NewMDI.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    NewMDI.HelpFile = "16000_TransfersNewEditDelete.html"
                                Case "Polish"
                                    NewMDI.HelpFile = "16000_TransfersNewEditDeletePOL.html"
                            End Select
                    End Select
                    NewMDI.Show()
                    Exit Sub
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/16000_TransfersNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/16000_TransfersNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "16000_TransfersNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "16000_TransfersNewEditDeletePOL.html")
                        End Select
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Asks the frame manager for this vessel's LOGCOM frame. When it is the only open instance and
    ''' has no selection keys yet, an empty "gridLC" key is added. That seeding happens before the
    ''' result of ManageFrame is checked. The log window opens owned by this dialog, for this
    ''' transfer's ItemStamp.
    ''' </summary>
    Private Sub cbtTransferChangesLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtTransferChangesLog.Click

        Dim ItemStamp As String = "LOGCOM" & Me.Vessel.ItemStamp
        Dim FrameOfferingOpen As Boolean = frmZALVINIA.ZALVINIA.ManageFrame("Open", ItemStamp, 1, "View")
        If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Me.Vessel.ItemStamp).OpenedInstances = 1 Then
            If frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Me.Vessel.ItemStamp).ItemSelectedKeys.Count = 0 Then
                frmZALVINIA.ZALVINIA.Frames("LOGCOM" & Me.Vessel.ItemStamp).ItemSelectedKeys.Add("gridLC", New modCls.clsItemSelectedKey("gridLC", "", False))
            End If
        End If
        If FrameOfferingOpen Then
            Dim NewMDI As New frmLogComponents(Vessel, Me.TransferEdited.ItemStamp)
            NewMDI.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' flagCanClose is False here, so the Closing handler closes without the splash.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In View mode it closes at once, with the splash. Otherwise failed validation keeps the
    ''' dialog open. A valid form is written into TransferEdited and saved, with stock adjusted and
    ''' the opener refreshed. A save that does not return 1 shows a message and closes without the
    ''' splash.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        Dim FlagTransferStatusFiled As Boolean = False

        If Me.flagOpenMode <> "View" Then
            If funValidateControls() = True Then

                With Me.TransferEdited

                    ' Both values are captured before the editors overwrite them; the Edit branch
                    ' needs them to correct stock for an Active non-return transfer.
                    Dim OldQuantityTransfered = .QuantityTransfered
                    Dim OldTransferActiveNonReturn As Boolean = (.TransferType = "NonReturn" And .Status = "Active")

                    ' Maps the display text back to the stored code. IsTransferReturnDate follows
                    ' the type, which decides below whether the return date is written.
                    Select Case Me.cmbTransferType.Text
                        Case "Transfer - with return"
                            .TransferType = "WithReturn"
                            .IsTransferReturnDate = True
                        Case "Transfer - non return (out of stock)"
                            .TransferType = "NonReturn"
                            .IsTransferReturnDate = False
                    End Select

                    .DateModified = System.DateTime.Now
                    .TransferItemNumber = txtComponentNumber.Text
                    .TransferItemName = memoPartTransferredTitle.Text
                    ' Destination comes from the lookups' EditValue; validation has already
                    ' required their displayed text to be non-empty.
                    .LocationVesselDepartmentTo = Me.lookupToVesselDepartment.EditValue.ToString
                    .LocationVesselNameTo = Me.lookupToVessel.EditValue.ToString
                    .QuantityReturned = Me.spinQuantityReturned.Value
                    .QuantityTransfered = Me.spinQuantityTransferred.Value
                    .Remarks = Me.memTransferRemarks.Text
                    .TransferDate = Me.dtpTransferDate.EditValue

                    ' A non-return transfer keeps whatever ReturnDate it had before.
                    If .IsTransferReturnDate = True Then
                        .ReturnDate = Me.dtpReturnDate.EditValue
                    End If

                    ' The status follows the checkbox, which starts from the status loaded with the
                    ' transfer. An unchecked box passes an empty string to SetStatus.
                    If Me.chkReturnCompleted.Checked = True Then
                        ' True only when this save moves the transfer into "Filed": Active ticked
                        ' gives True, already Filed ticked gives False. The Edit branch uses it so
                        ' stock is lowered only on that transition.
                        FlagTransferStatusFiled = (.Status <> "Filed")
                        .Status = .SetStatus("Filed")
                    Else
                        .Status = .SetStatus("")
                    End If

                    Select Case Me.flagOpenMode
                        Case "New"
                            Dim errTRNEW As Integer = .UpdateNew(False, "")
                            'by default not update in stock because of constraints
                            'only for nonreturn part is transfered from stock

                            If errTRNEW = 1 And .TransferType = "NonReturn" Then

                                ' For a saved new non-return transfer a log entry with operation
                                ' "C" records the full transferred quantity, then the part's stock
                                ' is lowered by that quantity.
                                Dim LogTransaction As clsMALogTransactionItem
                                LogTransaction = New clsMALogTransactionItem(Me.TransferEdited.ConnectionStringVessel)
                                LogTransaction.ComponentNumber = TransferEdited.TransferItemNumber
                                LogTransaction.CodeNumber = Me.TransferEdited.PartTransferred.CodeNumber
                                LogTransaction.ComponentTitle = TransferEdited.TransferItemName
                                LogTransaction.DateTime = TransferEdited.TransferDate
                                LogTransaction.IsTransfer = True
                                LogTransaction.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                                LogTransaction.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                                LogTransaction.Operation = "C"
                                LogTransaction.Quantity = TransferEdited.QuantityTransfered
                                LogTransaction.Remarks = TransferEdited.Remarks
                                LogTransaction.TransferItemStamp = TransferEdited.ItemStamp
                                LogTransaction.Unit = TransferEdited.UnitName
                                LogTransaction.UpdateNew(False, "")

                                ' The part is reloaded by number first so the subtraction starts
                                ' from the stock now in the database. For example, InStock 10 and
                                ' a transfer of 3 saves 7.
                                TransferEdited.PartTransferred.LoadByNumber(TransferEdited.PartTransferred.ComponentNumber)
                                Me.TransferEdited.PartTransferred.InStock -= TransferEdited.QuantityTransfered
                                Me.TransferEdited.PartTransferred.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)

                            End If

                            ' Only 1 counts as success; every other result is reported as an
                            ' existing transfer and the dialog closes.
                            Select Case errTRNEW

                                Case 1
                                    Select Case flagOpenFrom
                                        Case "TransfersManager"
                                            ' Points the TransfersManager grid selection at this
                                            ' transfer and refreshes it. This relies on the dialog
                                            ' having been shown with a frmTransfersManager as
                                            ' Owner.
                                            frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey = .ItemStamp
                                            CType(Me.Owner, frmTransfersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey, Me.flagOpenMode)
                                        Case "ComponentsManager"
                                            Dim loopOpenForms As Integer
                                            ' The components manager is found by its exact title,
                                            ' the vessel name followed by " - components manager".
                                            ' Its tree, component and parts grid are refreshed,
                                            ' and the loop stops at the first match.
                                            For loopOpenForms = 0 To Application.OpenForms.Count - 1 Step 1
                                                If Application.OpenForms.Item(loopOpenForms).Text = Me.Vessel.VesselName & " - components manager" Then
                                                    Dim NewMDI = CType(Application.OpenForms.Item(loopOpenForms), frmComponentsManager)
                                                    NewMDI.RefreshComponentsTree(NewMDI.SelectedComponentNumber, "Edit", False, False, False)
                                                    NewMDI.GetDataComponentSingle(False)
                                                    NewMDI.RefreshDataParts(NewMDI.SelectedPartItemStamp, "Edit")
                                                    Exit For
                                                End If
                                            Next
                                        Case "AlertControl"
                                        Case "EventsManager"
                                    End Select
                                Case Else
                                    XtraMessageBox.Show("Transfer not added. Transfer already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' flagCanClose is still False, so no splash.
                                    Me.Close()
                                    Exit Sub
                            End Select

                        Case "Edit"


                            ' Unlike the New branch, stock changes here depend on
                            ' FlagTransferStatusFiled and on the state captured before the edit.
                            Dim errTREDI As Integer = .UpdateEdit(False, "")

                            If errTREDI = 1 Then
                                ' Stock is lowered for an edited transfer when it becomes Filed
                                ' through the Return completed box, or corrected when an Active
                                ' non-return transfer changes its quantity. An Active with-return
                                ' transfer leaves stock untouched.
                                If FlagTransferStatusFiled = True Then
                                    Dim LogTransaction As clsMALogTransactionItem
                                    LogTransaction = New clsMALogTransactionItem(Me.TransferEdited.ConnectionStringVessel)
                                    LogTransaction.ComponentNumber = TransferEdited.TransferItemNumber
                                    LogTransaction.CodeNumber = Me.TransferEdited.PartTransferred.CodeNumber
                                    LogTransaction.ComponentTitle = TransferEdited.TransferItemName
                                    LogTransaction.DateTime = TransferEdited.TransferDate
                                    LogTransaction.IsTransfer = True
                                    LogTransaction.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                                    LogTransaction.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                                    LogTransaction.Operation = "C"
                                    ' Logs and removes only what was not returned. With 5
                                    ' transferred and 2 returned, 3 is logged and stock drops by
                                    ' 3.
                                    LogTransaction.Quantity = TransferEdited.QuantityTransfered - TransferEdited.QuantityReturned
                                    LogTransaction.Remarks = TransferEdited.Remarks
                                    LogTransaction.TransferItemStamp = TransferEdited.ItemStamp
                                    LogTransaction.Unit = TransferEdited.UnitName
                                    LogTransaction.UpdateNew(False, "")

                                    TransferEdited.PartTransferred.LoadByNumber(TransferEdited.PartTransferred.ComponentNumber)
                                    Me.TransferEdited.PartTransferred.InStock -= LogTransaction.Quantity
                                    Me.TransferEdited.PartTransferred.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)
                                ElseIf OldTransferActiveNonReturn = True And .TransferType = "NonReturn" Then
                                    TransferEdited.PartTransferred.LoadByNumber(TransferEdited.PartTransferred.ComponentNumber)
                                    Me.TransferEdited.PartTransferred.InStock -= TransferEdited.QuantityTransfered - OldQuantityTransfered
                                    Me.TransferEdited.PartTransferred.UpdateEditInStock(Vessel.VesselStatus.DBSystem, True)
                                End If
                            End If

                            ' Only 1 counts as success; any other result shows "Transfer not
                            ' updated." and closes.
                            Select Case errTREDI
                                Case 1
                                    Select Case flagOpenFrom
                                        Case "TransfersManager"
                                            frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey = .ItemStamp
                                            CType(Me.Owner, frmTransfersManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("LOGTNS" & Vessel.ItemStamp).ItemSelectedKeys("gridTransfers").ItemKey, Me.flagOpenMode)
                                            ' Filing changed stock, so the components manager for
                                            ' this vessel is refreshed as well.
                                            If FlagTransferStatusFiled = True Then
                                                Dim loopOpenForms As Integer
                                                For loopOpenForms = 0 To Application.OpenForms.Count - 1 Step 1
                                                    If Application.OpenForms.Item(loopOpenForms).Text = Me.Vessel.VesselName & " - components manager" Then
                                                        Dim NewMDI = CType(Application.OpenForms.Item(loopOpenForms), frmComponentsManager)
                                                        NewMDI.RefreshComponentsTree(NewMDI.SelectedComponentNumber, "Edit", False, False, False)
                                                        NewMDI.GetDataComponentSingle(False)
                                                        NewMDI.RefreshDataParts(NewMDI.SelectedPartItemStamp, "Edit")
                                                        Exit For
                                                    End If
                                                Next
                                            End If
                                        ' After an edit, ComponentsManager and AlertControl
                                        ' refresh nothing. EventsManager reloads every open form
                                        ' titled "Events", because the loop has no early exit.
                                        Case "ComponentsManager"
                                        Case "AlertControl"
                                        Case "EventsManager"

                                            Dim loopOpenForms As Integer
                                            For loopOpenForms = 0 To Application.OpenForms.Count - 1 Step 1
                                                If Application.OpenForms.Item(loopOpenForms).Text = "Events" Then
                                                    Dim NewMDI = CType(Application.OpenForms.Item(loopOpenForms), frmEventsManager)
                                                    NewMDI.ReloadData()
                                                End If
                                            Next
                                    End Select
                                Case Else
                                    XtraMessageBox.Show("Transfer not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' flagCanClose is still False, so no splash.
                                    Me.Close()
                                    Exit Sub
                            End Select
                    End Select
                End With
                ' Marks the close as following a save, so the Closing handler shows the splash.
                Me.flagCanClose = True
                Me.Close()
            Else
                ' Validation failed: the dialog stays open with focus on the offending control or
                ' after the date message.
                Me.flagCanClose = False
            End If
        Else
            ' View mode saves nothing; setting the flag still makes the Closing handler show the
            ' splash.
            Me.flagCanClose = True
            Me.Close()
        End If

    End Sub

#End Region

End Class
