' Provides a dialog that creates, edits or shows one device record, consisting of a title and a
' description, held in the clsMADevice object passed to the constructor. The constructor stores
' the device, connection string, open mode and caller. Load then scales fonts, copies the device
' into the text boxes and sets their read-only state. OK validates the title, writes the text back
' into the device and saves it, then stores the saved ItemStamp as the selected key of the
' DevicesManager grid and may refresh the owner. The flagCanClose flag links OK and Cancel to
' FormClosing, which decides whether the update splash is shown.
Imports IXNOVO.clsMADevice
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.ComponentModel

Public Class dlgDeviceNewEdit
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True by OK after a successful save, so FormClosing shows the splash; it is False when
    ''' Cancel or the window frame closes the form. FormClosed then overwrites it with the result of
    ''' ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected values are "New", "Edit" or "View"; this value selects read-only state, the save
    ''' path and the closing behaviour.
    ''' </summary>
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    ''' <summary>
    ''' When this is "DevicesManager", a successful save casts Owner to frmDevicesManager, so the
    ''' dialog must then be shown with that form as its owner.
    ''' </summary>
    Public flagOpenFrom As String = ""
    Dim DeviceEdited As clsMADevice

#Region "Form"
    Public Sub New(ByRef relDeviceEdited As clsMADevice, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        DeviceEdited = relDeviceEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' The spell checker culture follows the system language; any language other than Polish or
        ' English leaves the designer culture in place.
        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
            Case "Polish"
                Dim SpellcheLanguage As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = SpellcheLanguage
            Case "English"
                Dim SpellcheLanguage As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = SpellcheLanguage
        End Select
    End Sub
    Private Sub dlgDeviceNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dpi As Graphics = CreateGraphics()

        ' At 96 DPI only the border style changes. At other settings each listed font is scaled by
        ' 100/DpiX; for example, a 10 pt font at 120 DPI becomes 10*100/120, about 8.33 pt.
        If dpi.DpiX = 96 Then ' small fonts
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else ' large fonts
            ' Resize controls
            Font = New Font(Font.FontFamily, Font.Size * 100 / dpi.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / dpi.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / dpi.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / dpi.DpiX)
            txtDeviceTitle.Font = New Font(txtDeviceTitle.Font.FontFamily, txtDeviceTitle.Font.Size * 100 / dpi.DpiX)
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / dpi.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / dpi.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / dpi.DpiX)
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is released
        ' here.
        dpi.Dispose()
        GetFormSize(Me, True)
        procGetDeviceData()
        procSetUpButtons()
        ' Loading ends only after the fields and read-only state have been filled from
        ' DeviceEdited.
        flagLoadingData = False
    End Sub
    Private Sub dlgDeviceNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main form when focus leaves this dialog.
        frmZALVINIA.Refresh()
    End Sub
    Private Sub dlgDeviceNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        ' Reports the closing of the DEVIDLG frame for this mode, and keeps the returned result in
        ' flagCanClose.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "DEVIDLG", 1, flagOpenMode)
    End Sub
    Private Sub dlgDeviceNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In View mode nothing is done here, so the form closes without a splash.
        If flagOpenMode <> "View" Then
            ' False means no successful save happened, as with Cancel or the frame's close box;
            ' the flag is set and closing goes ahead silently.
            If flagCanClose = False Then ' from cancel button
                flagCanClose = True
                e.Cancel = False
            Else
                ' Reached only after cbtOK saved the device; the splash is shown modally before
                ' the form closes.
                SplashUpdated.ShowDialog(Me)

                e.Cancel = False
            End If
        End If
    End Sub
#End Region

#Region "Data"
    Private Sub procGetDeviceData()
        With DeviceEdited
            txtDeviceTitle.Text = .DeviceTitle
            txtRemarks.Text = .DeviceDescription
        End With
    End Sub
    Private Sub procSetUpButtons()
        ' The caption combines the stored title and the mode, for example "Device: Pump - [Edit]".
        Me.Text = "Device: " + DeviceEdited.DeviceTitle + " - [" + flagOpenMode + "]"
        ' Both boxes are made editable first, so only "View" leaves them read-only; an unknown
        ' mode stays editable.
        txtDeviceTitle.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                txtDeviceTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                txtDeviceTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "View"
                txtDeviceTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select
    End Sub

#End Region

#Region "Components"
    ''' <summary>
    ''' Relies on the text set by procValidateTxtNoEmptyDX in provErrEntry. A non-zero error length
    ''' counts as True, so the message is shown, focus returns to the control and True reports the
    ''' field as invalid.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean ' checks for invalid data
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" + provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' An empty text, or a cancel_event passed in as True, sets the error text on the box;
    ''' otherwise setting an empty string clears any earlier error.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''''''''''''''''''''''' WALIDACJE DANYCH

    ' KONIEC WALIDACJ
    Private Sub txtDeviceTitle_Validating(sender As Object, e As CancelEventArgs) Handles txtDeviceTitle.Validating
        procValidateTxtNoEmptyDX(txtDeviceTitle, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        ' Focusing the title and then the help button makes the title lose focus, which raises its
        ' Validating event and refreshes its error text before funIsInvalidField reads it.
        txtDeviceTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtDeviceTitle) Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "Buttons"
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' The HelpFilesViewer setting chooses between the built-in help form and the default
        ' handler started by Process.Start.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame with "Open" decides whether another help window may be opened; when
                ' it refuses, a message is shown instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    With New frmHelp
                        .HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                        .HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                        Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' An on-line help location falls back to the local server when
                                ' TestInternetConnection fails.
                                If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                    .HelpFilesLocation = "On-line"
                                Else
                                    .HelpFilesLocation = "Local server"
                                End If
                                ' Only English and Polish pick a help file; for any other language
                                ' HelpFile keeps whatever value frmHelp gives it.
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        .HelpFile = "8500_DevicesNewEditDelete.html"
                                    Case "Polish"
                                        .HelpFile = "8500_DevicesNewEditDeletePOL.html"
                                End Select
                            Case "Local server"
                                .HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        .HelpFile = "8500_DevicesNewEditDelete.html"
                                    Case "Polish"
                                        .HelpFile = "8500_DevicesNewEditDeletePOL.html"
                                End Select
                        End Select
                        .Show()
                    End With
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' The page is built from the on-line directory or the local directory plus the
                ' same file name as the viewer uses, and Process.Start opens it.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8500_DevicesNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/8500_DevicesNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8500_DevicesNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "8500_DevicesNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose stays False here, so FormClosing closes without the splash.
        Me.Close()
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' View mode skips validation and saving, and closes at once.
        If flagOpenMode <> "View" Then
            If funValidateControls() = True Then
                With DeviceEdited
                    .DeviceTitle = txtDeviceTitle.Text
                    .DeviceDescription = txtRemarks.Text

                    Select Case flagOpenMode
                        Case "New"
                            ' A new device is rejected when IsDevice finds its title already
                            ' present through VesselsConnectionString, and nothing is saved.
                            If .IsDevice(.DeviceTitle, VesselsConnectionString) = False Then
                                ' Only a return of 1 counts as success. Any other value shows a
                                ' message and exits, leaving the dialog open with the typed values
                                ' already copied into DeviceEdited.
                                If .UpdateNew(False, "") = 1 Then
                                    ' The saved device's ItemStamp becomes the selected key of the
                                    ' DevicesManager grid frame, which must already exist in
                                    ' Frames, and it is passed to RefreshData so the owner can
                                    ' reselect the row.
                                    frmZALVINIA.ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Item("gridDevice").ItemKey = .ItemStamp
                                    Select Case flagOpenFrom
                                        Case "DevicesManager"
                                            CType(Me.Owner, frmDevicesManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Item("gridDevice").ItemKey, flagOpenMode)
                                        Case ""
                                    End Select
                                Else
                                    XtraMessageBox.Show("Device not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            Else
                                XtraMessageBox.Show("Device already exists.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        Case "Edit"
                            ' Edit mode performs no duplicate-title check; it only requires
                            ' UpdateEdit to return 1.
                            If .UpdateEdit(False, "") = 1 Then
                                frmZALVINIA.ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Item("gridDevice").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "DevicesManager"
                                        CType(Me.Owner, frmDevicesManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("DevicesManager").ItemSelectedKeys.Item("gridDevice").ItemKey, flagOpenMode)
                                    Case ""

                                End Select
                            Else
                                XtraMessageBox.Show("Device not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                    End Select
                End With
                ' Setting the flag before Close makes FormClosing show the update splash.
                flagCanClose = True
                Me.Close()
            Else
                ' Validation failed: the dialog stays open and the title keeps focus from
                ' funIsInvalidField.
                flagCanClose = False
            End If
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub
#End Region
End Class
