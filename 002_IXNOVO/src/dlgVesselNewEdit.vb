' Copies one vessel record from VesselEdited into the dialog's editors and, after OK, writes the
' editors back and saves the record. Load resets flagCanClose and calls procRefreshData, which
' fills the fuel lists from the vessel's own fuels before filling the controls. cbtOK_Click
' validates three fields, copies the editors into VesselEdited, calls UpdateNew or UpdateEdit
' according to flagOpenMode, and acts on the record count that comes back. funPathEditors gives
' both directions the same editor order. flagCanClose carries a successful save from cbtOK_Click
' into FormClosing.
Imports DevExpress.XtraEditors
''' <summary>
''' Adds or edits one vessel of the Vessels table. The vessels manager sets flagOpenMode, loads
''' VesselEdited by its ItemStamp ("" for a new vessel) and shows the dialog modeless; after a save
''' the dialog selects the vessel in the manager and reloads its list.
''' </summary>
Public Class dlgVesselNewEdit

#Region "Declarations"
    ''' <summary>
    ''' Set True only by a successful save and reset on Load. FormClosing reads it only to decide
    ''' whether SplashUpdated is shown; closing goes ahead whatever its value.
    ''' </summary>
    Public flagCanClose As Boolean = False 'True = form could close
    ''' <summary>
    ''' "New" or "Edit".
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Loaded by the caller before the dialog shows. Its fields fill the controls, and the edited
    ''' values are written back to it on save.
    ''' </summary>
    Public VesselEdited As New clsVessel(New clsVesselPathCollection)
#End Region

#Region "Form Events"
    Private Sub dlgVesselNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' After a save SplashUpdated is shown before closing.
        If flagCanClose Then Call SplashUpdated.ShowDialog(Me)
        ' Closing is never cancelled, so Cancel and the window's close button both close the
        ' dialog. Only cbtOK_Click writes to the database.
        e.Cancel = False
    End Sub

    Private Sub dlgVesselNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me.CreateGraphics
            ' Only a non-96 DPI triggers rescaling. The size is multiplied by 100 / DpiX, so at
            ' 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
            If .DpiX <> 96 Then
                Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / .DpiX)
                Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / .DpiX, FontStyle.Bold)
            End If
        End With
        ' Set at run time so the user cannot resize the dialog.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        ' Reset so that only a save made by this instance shows SplashUpdated on closing.
        Me.flagCanClose = False
        Call Me.procRefreshData()
    End Sub
#End Region

#Region "Data procedures"
    ''' <summary>
    ''' The path editors in the order of clsVesselPaths.eVesselPathName.
    ''' </summary>
    Private Function funPathEditors() As TextEdit()
        ' Position is the only link between an editor and a path. procRefreshData and cbtOK_Click
        ' both index VesselPathCollection by this array's index, so txtPathDocuments at index 2
        ' maps to VesselPathCollection(2). Reordering or inserting an editor here moves every
        ' later path to the wrong field.
        Return New TextEdit() {txtPathNetworkRoot, txtPathHelp, txtPathDocuments, txtPathExport, txtPathImport, txtPathTemp, txtPathReports, txtPathEconomizer}
    End Function

    Private Sub procRefreshData()
        ' Removes error marks left by an earlier failed validation.
        Me.provErrEntry.ClearErrors()

        ' The fuels of the vessel's own database are offered as economizer defaults.
        For Each FuelCombo As ComboBoxEdit In New ComboBoxEdit() {cmbEconomizerMEFuelDefault, cmbEconomizerAEFuelDefault, cmbEconomizerBoilerFuelDefault, cmbEconomizerIncineratorFuelDefault}
            ' Items are cleared first so a repeated refresh does not list fuels twice. The blank
            ' item added next lets a default be left empty.
            FuelCombo.Properties.Items.Clear()
            FuelCombo.Properties.Items.Add("")
            For Each FuelName As String In VesselEdited.VesselFuels.FuelsCollection.Keys
                FuelCombo.Properties.Items.Add(FuelName)
            Next
        Next

        With Me.VesselEdited
            Me.txtVesselName.Text = .VesselName
            Me.txtVesselNo.Text = .VesselNo
            Me.txtVesselPrefix.Text = .VesselPrefix
            Me.txtVesselIMONo.Text = .VesselIMONo
            Me.txtVesselFlag.Text = .VesselFlag
            Me.txtPortOfRegistry.Text = .PortOfRegistry
            Me.txtIceClass.Text = .IceClass
            Me.txtGrossTonnage.Text = .GrossTonnage
            Me.txtEEDIEVI.Text = .EEDIEVI
            ' Spin editors hold Decimal values, so the Double fields are converted with CDec;
            ' cbtOK_Click converts them back with CDbl or CInt.
            Me.spinVesselMaxSpeed.Value = .VesselMaxSpeed
            Me.spinBlockCoefficient.Value = CDec(.BlockCoefficient)

            Me.txtVesselOwner.Text = .VesselOwner
            Me.txtVesselOwnerAddress.Text = .VesselOwnerAddress
            Me.txtVesselCompany.Text = .VesselCompany
            Me.txtVesselCompanyAddress.Text = .VesselCompanyAddress
            Me.txtVATExemptionNo.Text = .VATExemptionNo

            Me.txtDatabaseConnectionString.Text = .DatabaseConnectionString
            Me.txtVesselDatabase.Text = .VesselDatabase
            Dim PathEditors As TextEdit() = funPathEditors()
            For PathNo As Integer = 0 To PathEditors.Length - 1
                ' A vessel with fewer paths than the eight editors gets the remaining editors
                ' blanked. Example: with 6 paths, txtPathReports and txtPathEconomizer are left
                ' empty.
                If PathNo < .VesselPaths.VesselPathCollection.Count Then
                    PathEditors(PathNo).Text = .VesselPaths.VesselPathCollection(PathNo).Path
                Else
                    PathEditors(PathNo).Text = ""
                End If
            Next

            Me.txtVesselMailAddress.Text = .VesselMailAddress
            Me.txtVoyagerMailAddress.Text = .VoyagerMailAddress
            Me.txtVoyagerMailLogin.Text = .VoyagerMailLogin
            Me.txtVoyagerMailPassword.Text = .VoyagerMailPassword
            Me.txtVoyagerPOP3Server.Text = .VoyagerPOP3Server
            Me.txtVoyagerSMTPServer.Text = .VoyagerSMTPServer
            Me.chkIsSynchronized.Checked = .IsSynchronized
            Me.cmbSynchronizationType.Text = .SynchronizationType

            Me.cmbMRVAllocationMethod.Text = .MRVAllocationMethod
            Me.spinMRVDWT.Value = .MRVDWT
            Me.spinMRVPassengers.Value = .MRVPassengers
            Me.spinMRVVesselEmptyWeight.Value = CDec(.MRVVesselEmptyWeight)
            Me.spinMRVPassengerWeight.Value = CDec(.MRVPassengerWeight)
            Me.spinMRVCarWeight.Value = CDec(.MRVCarWeight)
            Me.spinMRVBusWeight.Value = CDec(.MRVBusWeight)
            Me.spinMRVCaravanSWeight.Value = CDec(.MRVCaravanSWeight)
            Me.spinMRVCaravanMWeight.Value = CDec(.MRVCaravanMWeight)
            Me.spinMRVCaravanLWeight.Value = CDec(.MRVCaravanLWeight)
            Me.spinMRVMobileHomeWeight.Value = CDec(.MRVMobileHomeWeight)
            Me.spinMRVMotorcycleWeight.Value = CDec(.MRVMotorcycleWeight)

            Me.chkIsEconomizer.Checked = .IsEconomizer
            Me.cmbEconomizerDataSource.Text = .EconomizerDataSource
            Me.spinEconomizerSeparatorSludges.Value = CDec(.EconomizerSeparatorSludges)
            Me.spinEconomizerFuelConsumptionRound.Value = .EconomizerFuelConsumptionRound
            Me.spinEconomizerPowerConsumptionRound.Value = .EconomizerPowerConsumptionRound
            Me.spinEconomizerTimeDecimalRound.Value = .EconomizerTimeDecimalRound
            ' These defaults are set after the fuel lists were refilled at the top of this method.
            Me.cmbEconomizerMEFuelDefault.Text = .EconomizerMEFuelDefault
            Me.cmbEconomizerAEFuelDefault.Text = .EconomizerAEFuelDefault
            Me.cmbEconomizerBoilerFuelDefault.Text = .EconomizerBoilerFuelDefault
            Me.cmbEconomizerIncineratorFuelDefault.Text = .EconomizerIncineratorFuelDefault
        End With

        ' Shows the name as loaded, not as later typed.
        Me.lblSubheader.Text = Me.VesselEdited.VesselName
        Me.tabVessel.SelectedTabPage = Me.tpgGeneral
        ' The dialog always opens on the General tab with the name field focused, whatever tab was
        ' shown before.
        Me.txtVesselName.Select()
    End Sub
#End Region

#Region "Data validation"
    ''' <summary>
    ''' A vessel needs a name, the prefix its status record is owned by and the IMO number
    ''' UpdateNew checks for duplicates by.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.provErrEntry.ClearErrors()
        ' Whitespace-only text counts as empty through Trim, but the values saved in cbtOK_Click
        ' are the untrimmed Text. Only the first empty field in this order is marked and reported.
        For Each ValidatedControl As TextEdit In New TextEdit() {Me.txtVesselName, Me.txtVesselPrefix, Me.txtVesselIMONo}
            If ValidatedControl.Text.Trim.Length = 0 Then
                Me.provErrEntry.SetError(ValidatedControl, "Empty field not alowed !")
                ' The error text is appended with no separator.
                XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.tabVessel.SelectedTabPage = Me.tpgGeneral
                ValidatedControl.Focus()
                Return False
            End If
        Next
        Return True
    End Function
#End Region

#Region "Form command buttons"
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim RecordsAffected As Integer = 0
        ' A failed validation returns before VesselEdited is touched.
        If Not Me.funValidateControls Then Exit Sub

        With Me.VesselEdited
            .VesselName = Me.txtVesselName.Text
            .VesselNo = Me.txtVesselNo.Text
            .VesselPrefix = Me.txtVesselPrefix.Text
            .VesselIMONo = Me.txtVesselIMONo.Text
            .VesselFlag = Me.txtVesselFlag.Text
            .PortOfRegistry = Me.txtPortOfRegistry.Text
            .IceClass = Me.txtIceClass.Text
            .GrossTonnage = Me.txtGrossTonnage.Text
            .EEDIEVI = Me.txtEEDIEVI.Text
            ' CInt rounds half to even, so a spin value of 12.5 saves 12 and 13.5 saves 14.
            .VesselMaxSpeed = CInt(Me.spinVesselMaxSpeed.Value)
            .BlockCoefficient = CDbl(Me.spinBlockCoefficient.Value)

            .VesselOwner = Me.txtVesselOwner.Text
            .VesselOwnerAddress = Me.txtVesselOwnerAddress.Text
            .VesselCompany = Me.txtVesselCompany.Text
            .VesselCompanyAddress = Me.txtVesselCompanyAddress.Text
            .VATExemptionNo = Me.txtVATExemptionNo.Text

            .DatabaseConnectionString = Me.txtDatabaseConnectionString.Text
            .VesselDatabase = Me.txtVesselDatabase.Text
            Dim PathEditors As TextEdit() = funPathEditors()
            ' Math.Min keeps the index inside both arrays. Example: with 6 paths only editors 0 to
            ' 5 are written, and text typed into the last two editors is dropped.
            For PathNo As Integer = 0 To Math.Min(PathEditors.Length, .VesselPaths.VesselPathCollection.Count) - 1
                ' VesselEdited already holds the edited values at this point. After a failed save
                ' they stay in memory while the dialog remains open.
                .VesselPaths.VesselPathCollection(PathNo).Path = PathEditors(PathNo).Text
            Next

            .VesselMailAddress = Me.txtVesselMailAddress.Text
            .VoyagerMailAddress = Me.txtVoyagerMailAddress.Text
            .VoyagerMailLogin = Me.txtVoyagerMailLogin.Text
            .VoyagerMailPassword = Me.txtVoyagerMailPassword.Text
            .VoyagerPOP3Server = Me.txtVoyagerPOP3Server.Text
            .VoyagerSMTPServer = Me.txtVoyagerSMTPServer.Text
            .IsSynchronized = Me.chkIsSynchronized.Checked
            .SynchronizationType = Me.cmbSynchronizationType.Text

            .MRVAllocationMethod = Me.cmbMRVAllocationMethod.Text
            .MRVDWT = CInt(Me.spinMRVDWT.Value)
            .MRVPassengers = CInt(Me.spinMRVPassengers.Value)
            .MRVVesselEmptyWeight = CDbl(Me.spinMRVVesselEmptyWeight.Value)
            .MRVPassengerWeight = CDbl(Me.spinMRVPassengerWeight.Value)
            .MRVCarWeight = CDbl(Me.spinMRVCarWeight.Value)
            .MRVBusWeight = CDbl(Me.spinMRVBusWeight.Value)
            .MRVCaravanSWeight = CDbl(Me.spinMRVCaravanSWeight.Value)
            .MRVCaravanMWeight = CDbl(Me.spinMRVCaravanMWeight.Value)
            .MRVCaravanLWeight = CDbl(Me.spinMRVCaravanLWeight.Value)
            .MRVMobileHomeWeight = CDbl(Me.spinMRVMobileHomeWeight.Value)
            .MRVMotorcycleWeight = CDbl(Me.spinMRVMotorcycleWeight.Value)

            .IsEconomizer = Me.chkIsEconomizer.Checked
            .EconomizerDataSource = Me.cmbEconomizerDataSource.Text
            .EconomizerSeparatorSludges = CDbl(Me.spinEconomizerSeparatorSludges.Value)
            .EconomizerFuelConsumptionRound = CInt(Me.spinEconomizerFuelConsumptionRound.Value)
            .EconomizerPowerConsumptionRound = CInt(Me.spinEconomizerPowerConsumptionRound.Value)
            .EconomizerTimeDecimalRound = CInt(Me.spinEconomizerTimeDecimalRound.Value)
            .EconomizerMEFuelDefault = Me.cmbEconomizerMEFuelDefault.Text
            .EconomizerAEFuelDefault = Me.cmbEconomizerAEFuelDefault.Text
            .EconomizerBoilerFuelDefault = Me.cmbEconomizerBoilerFuelDefault.Text
            .EconomizerIncineratorFuelDefault = Me.cmbEconomizerIncineratorFuelDefault.Text

            ' A flagOpenMode other than "New" or "Edit" calls neither update. RecordsAffected
            ' stays 0, which ends in the Case Else message.
            Select Case Me.flagOpenMode
                Case "New"
                    RecordsAffected = .UpdateNew(False, "")
                Case "Edit"
                    RecordsAffected = .UpdateEdit(False, "")
            End Select

            ' The saved vessel becomes the manager's selection.
            If RecordsAffected = 1 Then
                ' Writes the key the manager's lstVessels list selects by, using ItemStamp as it
                ' stands after the update. A count other than 1 leaves the manager's selection as
                ' it was.
                My.Forms.frmZALVINIA.ZALVINIA.Frames.Item("VesselsManager").ItemSelectedKeys.Item("lstVessels").ItemKey = .ItemStamp
            End If
        End With

        Select Case RecordsAffected
            Case 1 ' update succeeded
                ' The manager opened this dialog modeless and reloads its list only here.
                Dim Manager As frmVesselsManager = TryCast(Me.Owner, frmVesselsManager)
                If Manager IsNot Nothing AndAlso Not Manager.IsDisposed Then Manager.procRefreshData()
                ' Must be set before Close, because Close raises FormClosing, which then shows
                ' SplashUpdated modally before the dialog goes away.
                Me.flagCanClose = True
                Me.DialogResult = DialogResult.OK
                Me.Close()
            ' A duplicate IMO number. The dialog stays open so the user can correct the entry and
            ' press OK again.
            Case -1
                XtraMessageBox.Show("Vessel with this IMO number already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Covers 0, including an unknown flagOpenMode, and any other count the update returns.
            Case Else
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub
#End Region

End Class
