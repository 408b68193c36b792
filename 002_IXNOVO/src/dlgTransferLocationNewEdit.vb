' Shows a dialog for adding, editing or viewing one transfer location (a vessel name, a department
' and remarks) held in a clsMATransferLocation object supplied by the caller. Load scales fonts
' for the screen DPI, fills the department lookup, copies the object's values into the controls
' and locks them in "View" mode. On OK, the two required fields are checked through the error
' provider, the control values are written back to the object, and UpdateNew or UpdateEdit saves
' it. When the dialog was opened from the transfer locations manager, that manager's grid
' selection is then refreshed. flagCanClose links the OK handler to FormClosing, where it decides
' whether the update splash is shown.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Globalization

Public Class dlgTransferLocationNewEdit

    ''' <summary>
    ''' Set True in the constructor before InitializeComponent and reset to False at the end of
    ''' Load; nothing else in this class reads it.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' True after a successful save, so FormClosing shows the update splash; Cancel closes with it
    ''' False, so no splash is shown.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected values are "New", "Edit" or "View"; this value picks the save routine and the
    ''' read-only state, and it also appears in the window title.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' "TransferLocationsManager" means the Owner must be a frmTransferLocationsManager, because
    ''' the OK handler casts Owner to that type after saving.
    ''' </summary>
    Public flagOpenFrom As String = ""
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' The caller's object, which is edited in place: OK writes the control values straight into it
    ''' before saving.
    ''' </summary>
    Private TransferLocationEdited As clsMATransferLocation

    Public Sub New(ByRef nTransferLocation As clsMATransferLocation, ByVal nVesselsConnectionString As String, ByVal nOpenMode As String, ByVal nOpenFrom As String, ByVal Language As String)

        ' This call is required by the Windows Form Designer.
        flagLoadingData = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        VesselsConnectionString = nVesselsConnectionString
        TransferLocationEdited = nTransferLocation
        flagOpenMode = nOpenMode
        flagOpenFrom = nOpenFrom

        ' Sets the spell checker culture; a language other than "Polish" or "English" leaves the
        ' culture the designer set.
        Select Case Language
            Case "Polish"
                Dim culture As System.Globalization.CultureInfo
                culture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As System.Globalization.CultureInfo
                culture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select

    End Sub

    Private Sub dlgTransferLocationNewEdit_Deactivate(sender As System.Object, e As System.EventArgs) Handles Me.Deactivate

        ' Refreshes the main form whenever this dialog loses focus.
        frmZALVINIA.Refresh()

    End Sub

    Private Sub dlgTransferLocationNewEdit_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Call SaveFormSize(Me, Nothing)
        ' Reports this dialog's closure under the "TLOCDLG" key, passing the open mode given at
        ' construction.
        Call frmZALVINIA.ZALVINIA.ManageFrame("Close", "TLOCDLG", 2, flagOpenMode)

    End Sub

    Private Sub dlgTransferLocationNewEdit_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Neither branch cancels the close. The flag only decides whether the splash appears: when
        ' it is False it is set True without a splash, and when it is True the splash is shown
        ' modally first.
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If

    End Sub

    Private Sub dlgTransferLocationNewEdit_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim gFull As Graphics
        gFull = Me.CreateGraphics

        ' At 96 DPI the designer fonts are kept. Otherwise each listed font is rescaled by
        ' 100/DpiX; for example, a 9 pt font at 120 DPI becomes 9*100/120 = 7.5 pt.
        If gFull.DpiX = 96 Then
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / gFull.DpiX)
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / gFull.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / gFull.DpiX)
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / gFull.DpiX)
            Me.txtTransferLocationVessel.Font = New System.Drawing.Font(Me.txtTransferLocationVessel.Font.FontFamily, Me.txtTransferLocationVessel.Font.Size * 100 / gFull.DpiX)
            Me.lookupDepartment.Font = New System.Drawing.Font(Me.lookupDepartment.Font.FontFamily, Me.lookupDepartment.Font.Size * 100 / gFull.DpiX)
            Me.txtRemarks.Font = New System.Drawing.Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / gFull.DpiX)

            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was created only to read DpiX, so it is released here.
        gFull.Dispose()

        ' Restores the saved window size after the fonts are set; FormClosed saves it again.
        Call GetFormSize(Me, True)

        Call procGetTransferLocationData()
        Call procSetUpButtons()

        ' Cleared only after the controls are filled, so changes made while loading happen with
        ' the flag still True.
        flagLoadingData = False

    End Sub

    Private Sub procGetTransferLocationData()
        Dim ListDepartments As clsMAGeneralDepartmentList
        ' Loads the "Ship" departments from the vessels database as the lookup's data source; this
        ' must happen before EditValue is assigned below so that the value can match a row.
        ListDepartments = New clsMAGeneralDepartmentList("Ship", VesselsConnectionString)
        Me.lookupDepartment.Properties.DataSource = ListDepartments
        Me.lookupDepartment.Refresh()

        With TransferLocationEdited
            Me.txtTransferLocationVessel.Text = .LocationVesselName
            ' The department is assigned as EditValue here, but OK reads back the lookup's
            ' displayed Text.
            Me.lookupDepartment.EditValue = .LocationVesselDepartment
            Me.txtRemarks.Text = .Remarks

        End With

    End Sub

    Private Sub procSetUpButtons()

        ' Builds a title such as "Transfer location: name/department - [Edit]" from the object's
        ' current values, not from the controls.
        Me.Text = "Transfer location: " & TransferLocationEdited.LocationVesselName & "/" & TransferLocationEdited.LocationVesselDepartment & " - [" & flagOpenMode & "]"

        ' All fields start editable, so only "View" needs to change anything; the "New" and "Edit"
        ' branches repeat this default, and an unknown mode leaves the fields editable.
        Me.txtTransferLocationVessel.Properties.ReadOnly = False
        Me.lookupDepartment.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode

            Case "New"
                Me.txtTransferLocationVessel.Properties.ReadOnly = False
                Me.lookupDepartment.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "Edit"
                Me.txtTransferLocationVessel.Properties.ReadOnly = False
                Me.lookupDepartment.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "View"
                Me.txtTransferLocationVessel.Properties.ReadOnly = True
                Me.lookupDepartment.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True

            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Reads the message the error provider holds for the control. A non-empty message is shown,
    ''' focus moves back to the field, and the function returns True, meaning the field is invalid.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString,
                    "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If

    End Function

    ''' <summary>
    ''' An empty text or a True flag records the "Empty field" error on the text box; any other case
    ''' clears it, which is what funIsInvalidField later checks.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length() = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the text box version, but applied to the lookup's displayed Text, which stays
    ''' empty until a department is chosen.
    ''' </summary>
    Private Sub procValidateCmbGridNoEmptyDX(ByVal myCmbGrid As LookUpEdit, ByVal cancel_event As Boolean)


        If myCmbGrid.Text.Length() = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmbGrid, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmbGrid, "")
        End If

    End Sub

    Private Sub txtTransferLocationVessel_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtTransferLocationVessel.Validating

        procValidateTxtNoEmptyDX(txtTransferLocationVessel, e.Cancel)

    End Sub

    Private Sub lookupDepartment_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles lookupDepartment.Validating

        procValidateCmbGridNoEmptyDX(lookupDepartment, e.Cancel)

    End Sub

    ''' <summary>
    ''' Fields are checked in order, and the first invalid one stops the check and keeps focus; only
    ''' the vessel name and the department are required, and remarks may be empty.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Focusing the field and then the help button makes the field lose focus, which raises its
        ' Validating handler so the error provider is current before it is read.
        Me.txtTransferLocationVessel.Focus()
        btnHelp.Focus()
        If funIsInvalidField(Me.txtTransferLocationVessel) Then
            funValidateControls = False
            Exit Function
        Else
            Me.lookupDepartment.Focus()
            btnHelp.Focus()
            If funIsInvalidField(Me.lookupDepartment) Then
                funValidateControls = False
                Exit Function
            End If
        End If

        funValidateControls = True

    End Function

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click

        Dim frmTemp As frmHelp

        ' "Help viewer" opens an internal frmHelp window, and "Web browser" hands the page to the
        ' default shell handler; any other setting does nothing. A help language other than
        ' English or Polish leaves no help file chosen.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' The viewer is opened only if the frame manager allows another "Help" window;
                ' otherwise the user is told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    frmTemp = New frmHelp
                    frmTemp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmTemp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but the internet test fails, the
                            ' viewer falls back to the local help directory.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmTemp.HelpFilesLocation = "Local server"
                            Else
                                frmTemp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmTemp.HelpFile = "8900_TransfersLocationsNewEditDelete.html"
                                Case "Polish"
                                    frmTemp.HelpFile = "8900_TransfersLocationsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmTemp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmTemp.HelpFile = "8900_TransfersLocationsNewEditDelete.html"
                                Case "Polish"
                                    frmTemp.HelpFile = "8900_TransfersLocationsNewEditDeletePOL.html"
                            End Select
                    End Select

                    frmTemp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8900_TransfersLocationsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8900_TransfersLocationsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined directly to the file name, so
                                ' HelpDirectoryLocal must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8900_TransfersLocationsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8900_TransfersLocationsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub
    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click

        Me.Close()

    End Sub

    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click

        Dim actionSuccess As Integer

        ' In "View" mode nothing is validated or saved; flagCanClose is set True so the closing
        ' splash still appears.
        If flagOpenMode <> "View" Then
            If funValidateControls() = True Then

                With TransferLocationEdited
                    ' The object is modified before the save result is known, so a failed save
                    ' still leaves these values on the caller's object.
                    .LocationVesselName = Me.txtTransferLocationVessel.Text
                    .LocationVesselDepartment = Me.lookupDepartment.Text
                    .Remarks = Me.txtRemarks.Text
                    .DateModified = Date.Now

                    Select Case flagOpenMode
                        Case "New"
                            ' An existing location is refused before UpdateNew runs; in that case
                            ' actionSuccess stays 0, so flagCanClose becomes False below.
                            If .IsTransferLocation = False Then
                                actionSuccess = .UpdateNew()
                                ' Only a return value of exactly 1 counts as success; any other
                                ' value shows the "already exists" message.
                                If actionSuccess <> 1 Then
                                    XtraMessageBox.Show("Transfer location not added. Transfer location already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    Select Case flagOpenFrom
                                        Case "TransferLocationsManager"
                                            ' Stores the saved item's stamp as the manager grid's
                                            ' selected key, then asks the owner to reload with
                                            ' that key so the new or edited row is selected.
                                            frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys("gridTransferLocations").ItemKey = .ItemStamp
                                            CType(Me.Owner, frmTransferLocationsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys("gridTransferLocations").ItemKey, flagOpenMode)

                                        Case ""
                                    End Select
                                End If
                            Else
                                XtraMessageBox.Show("Transfer location not added. Transfer location already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Case "Edit"
                            actionSuccess = .UpdateEdit()
                            If actionSuccess <> 1 Then
                                XtraMessageBox.Show("Transfer location not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Else
                                Select Case flagOpenFrom
                                    Case "TransferLocationsManager"
                                        frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys("gridTransferLocations").ItemKey = .ItemStamp
                                        CType(Me.Owner, frmTransferLocationsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("TransferLocationsManager").ItemSelectedKeys("gridTransferLocations").ItemKey, flagOpenMode)

                                    Case ""
                                End Select
                            End If
                    End Select

                End With
                ' The dialog closes whether or not the save succeeded; this result only decides
                ' whether FormClosing shows the update splash. A failed validation keeps the
                ' dialog open.
                flagCanClose = (actionSuccess = 1)
                Me.Close()
            Else
                flagCanClose = False
            End If
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub
End Class
