' Provides a dialog for creating, editing or viewing one location record of a vessel. The
' constructor takes the location object, the vessel, an open mode ("New", "Edit" or "View") and
' the caller's name. Load fills the two combo boxes from the vessel's database, copies the
' location into the controls and sets read-only state. OK copies the controls back into the same
' location object, saves it, records its stamp in the main window's "LOCATI" frame and refreshes
' the owning manager. The flagCanClose value set by OK or Cancel decides whether FormClosing shows
' the update splash.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports System.Data.OleDb

Public Class dlgLocationNewEdit
    ''' <summary>
    ''' True from the constructor until the end of Load, so it marks the time while controls are
    ''' being filled.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Read by FormClosing: True means a save has just succeeded and the update splash should be
    ''' shown while closing.
    ''' </summary>
    Public flagCanClose As Boolean = False
    'variables for Vessel data

    Public flagOpenMode As String
    ''' <summary>
    ''' Source of both connection strings, the database language and the ItemStamp used in frame
    ''' keys.
    ''' </summary>
    Private Vessel As clsVessel
    ''' <summary>
    ''' "LocationsManager" makes OK refresh the owner form; any other value skips that refresh.
    ''' </summary>
    Public flagOpenFrom As String = ""
    'variables for location data
    Private LocationEdited As clsMALocation
    ''' <summary>
    ''' relLocationEdited is kept as a reference, so OK changes the caller's own location object,
    ''' not a copy.
    ''' </summary>
    Public Sub New(ByRef relLocationEdited As clsMALocation, relVessel As clsVessel, relOpenMode As String, relOpenFrom As String)

        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        Vessel = relVessel
        LocationEdited = relLocationEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' Only "Polish" and "English" set the spell checker culture; any other language leaves the
        ' designer's culture in place.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim cultureInfoPOL As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = cultureInfoPOL
            Case "English"
                Dim cultureInfoENG As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = cultureInfoENG
        End Select
    End Sub

    ''' <summary>
    ''' Scales fonts for non-96 DPI screens, then fills the combos before loading the location so
    ''' its stored texts are shown against a populated list.
    ''' </summary>
    Private Sub dlgLocationNewEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'set form size
        Dim msMonitorSize As Graphics = Me.CreateGraphics
        If msMonitorSize.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            'This adjusts the controls if any is too high or low on the user's screen
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / msMonitorSize.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / msMonitorSize.DpiX, (FontStyle.Bold))
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / msMonitorSize.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / msMonitorSize.DpiX)
            Me.txtLocationTitle.Font = New Font(Me.txtLocationTitle.Font.FontFamily, Me.txtLocationTitle.Font.Size * 100 / msMonitorSize.DpiX)
            Me.cmbGeneralDepartment.Font = New Font(Me.cmbGeneralDepartment.Font.FontFamily, Me.cmbGeneralDepartment.Font.Size * 100 / msMonitorSize.DpiX)
            Me.cmbIncharged.Font = New Font(Me.cmbIncharged.Font.FontFamily, Me.cmbIncharged.Font.Size * 100 / msMonitorSize.DpiX)
            Me.txtRemarks.Font = New Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / msMonitorSize.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was created only to read the DPI, so it is released here.
        msMonitorSize.Dispose()
        Call GetFormSize(Me, True)
        Call procRefreshCmbGeneralDepartments("Ship")
        Call procRefreshCmbIncharged()
        Call procGetLocationData()
        Call procSetUpButtons()
        ' Cleared last, after procSetUpButtons, so the whole fill sequence counts as loading.
        flagLoadingData = False
    End Sub

    Private Sub dlgLocationNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Repaints the main window whenever this dialog loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgLocationNewEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call SaveFormSize(Me, Nothing)
        ' Releases this dialog's slot in the main window's frame list, using the key "LOCADLG"
        ' plus the vessel stamp.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "LOCADLG" & CStr(Vessel.ItemStamp), 2, flagOpenMode)
    End Sub

    ''' <summary>
    ''' Never cancels closing; it only decides whether the splash appears. In "View" mode nothing
    ''' happens here.
    ''' </summary>
    Private Sub dlgLocationNewEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode <> "View" Then
            ' A close with flagCanClose False, such as Cancel or the window's close box, just sets
            ' the flag and closes without the splash.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                ' A close that follows a successful save shows the update splash modally before
                ' the form goes away.
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list always starts with a blank entry, so the user can leave the department empty; Load
    ''' requests the "Ship" departments.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(CompanyDepartment As String)
        Dim myGeneralDepartments As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)
        Me.cmbGeneralDepartment.Properties.Items.Clear()
        Me.cmbGeneralDepartment.Properties.Items.Add("")
        For i = 0 To myGeneralDepartments.Count - 1
            Me.cmbGeneralDepartment.Properties.Items.Add(myGeneralDepartments(i).GeneralDepartmentTitle)
        Next
    End Sub
    ''' <summary>
    ''' Fills the list with the Polish position names whatever the database language, again starting
    ''' with a blank entry.
    ''' </summary>
    Private Sub procRefreshCmbIncharged()
        Dim myPositions As New clsPositionList(Vessel.VesselsConnectionString)
        Me.cmbIncharged.Properties.Items.Clear()
        Me.cmbIncharged.Properties.Items.Add("")
        For i = 0 To myPositions.Count - 1
            Me.cmbIncharged.Properties.Items.Add(myPositions(i).PositionPolish)
        Next
    End Sub
    ''' <summary>
    ''' Copies the four location fields into the controls; cbtOK_Click copies them back in the same
    ''' pairing.
    ''' </summary>
    Private Sub procGetLocationData()
        With LocationEdited
            Me.txtLocationTitle.Text = .LocationTitle
            Me.cmbGeneralDepartment.Text = .GeneralDepartment
            Me.cmbIncharged.Text = .LocationIncharged
            Me.txtRemarks.Text = .LocationDescription
        End With
    End Sub
    ''' <summary>
    ''' Makes all four editors writable first, then locks them for "View"; an unrecognised mode
    ''' therefore leaves them editable.
    ''' </summary>
    Private Sub procSetUpButtons()
        Me.Text = "Location: " & LocationEdited.LocationTitle & " - [" & flagOpenMode & "]"
        Me.txtLocationTitle.Properties.ReadOnly = False
        Me.cmbGeneralDepartment.Properties.ReadOnly = False
        Me.cmbIncharged.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                Me.txtLocationTitle.Properties.ReadOnly = False
                Me.cmbGeneralDepartment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                Me.txtLocationTitle.Properties.ReadOnly = False
                Me.cmbGeneralDepartment.Properties.ReadOnly = False
                Me.cmbIncharged.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False
            Case "View"
                Me.txtLocationTitle.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True
        End Select
    End Sub
    ''' <summary>
    ''' Uses the error text left by the Validating handlers: a non-empty text shows it, moves focus
    ''' to that control and returns True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        With Me
            If (.provErrEntry.GetError(ValidatedControl).Length <> 0) Then
                XtraMessageBox.Show("Improper data entry !" & .provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValidatedControl.Focus()
                Return True
            End If
        End With
        Return False
    End Function
    'Validation process - for DXProvider Control Array
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit,
                                ByVal cancel_event As Boolean)

        ' Only a zero-length text is rejected; a title made only of spaces passes.
        If (myTextBox.Text.Length = 0) Then
            cancel_event = True
        End If
        If cancel_event Then
            Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    Private Sub txtLocationTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLocationTitle.Validating
        Dim TextBox As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)
        Me.procValidateTxtNoEmptyDX(TextBox, e.Cancel)
    End Sub
    ''' <summary>
    ''' Moving focus into the title and then onto the help button makes the title raise Validating,
    ''' so its error text is current before it is checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.txtLocationTitle.Focus()
        Me.btnHelp.Focus()
        'dialog box errors
        If funIsInvalidField(txtLocationTitle) Then Return False

        Return True
    End Function
    ''' <summary>
    ''' HelpFilesViewer picks the in-program help window or the system browser; HelpFilesLocation
    ''' and HelpLanguage then choose the source and the English or Polish page.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame("Open", ...) returning False means no further window may be opened,
                ' so the user gets a message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelpForm As New frmHelp
                    frmHelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but no internet connection is found,
                            ' the help window falls back to the local help files.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                frmHelpForm.HelpFilesLocation = "Local server"
                            Else
                                frmHelpForm.HelpFilesLocation = "On-line"
                            End If
                            ' A help language other than English or Polish leaves HelpFile unset.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpForm.HelpFile = "9120_LocationsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpForm.HelpFile = "9120_LocationsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelpForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelpForm.HelpFile = "9120_LocationsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpForm.HelpFile = "9120_LocationsNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelpForm.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9120_LocationsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9120_LocationsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9120_LocationsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9120_LocationsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub
    Private Sub cbtCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtCancel.Click

        ' flagCanClose keeps whatever value it has, so closing follows the rules in FormClosing.
        Me.Close()

    End Sub
    ''' <summary>
    ''' In "View" mode OK just closes. Otherwise a failed validation or save keeps the dialog open,
    ''' and only a successful save sets flagCanClose before closing.
    ''' </summary>
    Private Sub cbtOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtOK.Click

        If flagOpenMode <> "View" Then
            If funValidateControls() = True Then
                ' The control values are written into the location object before any duplicate
                ' check or save, so they stay in it even when the save is rejected.
                With LocationEdited
                    .LocationTitle = Me.txtLocationTitle.Text
                    .GeneralDepartment = Me.cmbGeneralDepartment.Text
                    .LocationIncharged = Me.cmbIncharged.Text
                    .LocationDescription = Me.txtRemarks.Text
                    Select Case flagOpenMode
                        Case "New"
                            ' Only new locations are checked for a duplicate title; "Edit" saves
                            ' without this check.
                            If .IsLocation(.LocationTitle, Vessel.DatabaseConnectionString) = True Then
                                XtraMessageBox.Show("Location already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            Else
                                ' A result of 1 counts as success; any other value reports that
                                ' the location was not added and keeps the dialog open.
                                If .UpdateNew(False, "") = 1 Then
                                    ' Stores the saved location's stamp as the selected key of
                                    ' grid "gridL" in the vessel's "LOCATI" frame, and RefreshData
                                    ' is passed the same key so the owner can select that row.
                                    frmZALVINIA.ZALVINIA.Frames("LOCATI" & CStr(Vessel.ItemStamp)).ItemSelectedKeys.Item("gridL").ItemKey = .ItemStamp
                                    Select Case flagOpenFrom
                                        Case "LocationsManager"
                                            ' Assumes the owner is a frmLocationsManager whenever
                                            ' flagOpenFrom is "LocationsManager".
                                            CType(Me.Owner, frmLocationsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("LOCATI" & CStr(Vessel.ItemStamp)).ItemSelectedKeys.Item("gridL").ItemKey, flagOpenMode)
                                        Case ""
                                    End Select
                                Else
                                    XtraMessageBox.Show("Location not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        Case "Edit"
                            ' As with new records, a return value of 1 means the update succeeded.
                            If .UpdateEdit(False, "") = 1 Then
                                frmZALVINIA.ZALVINIA.Frames("LOCATI" & CStr(Vessel.ItemStamp)).ItemSelectedKeys.Item("gridL").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "LocationsManager"
                                        CType(Me.Owner, frmLocationsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("LOCATI" & CStr(Vessel.ItemStamp)).ItemSelectedKeys.Item("gridL").ItemKey, flagOpenMode)
                                    Case ""
                                End Select
                            Else
                                XtraMessageBox.Show("Location not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                    End Select
                End With
                ' Makes the closing that follows show the update splash.
                flagCanClose = True
                Me.Close()
            Else
                ' Validation failed, so the flag is reset and the dialog stays open for
                ' correction.
                flagCanClose = False
            End If
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub
End Class
