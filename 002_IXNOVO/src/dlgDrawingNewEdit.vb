' Dialog for creating, editing or viewing one drawing record of a vessel. It shows the record's
' title, description and picture, lets the user attach an image file, and on OK writes the record
' and moves the attached file into place. The constructor stores the drawing object, vessel and
' mode; Load fills the controls through procGetDrawingData and then procSetUpButtons.
' cbtLoadDrawingFile_Click copies a chosen file into vessel path entry 5 under a name from
' GenerateFileName. cbtOK_Click validates, rejects duplicate titles via IsDrawing, calls UpdateNew
' or UpdateEdit, moves the file from entry 5 to entry 2 and makes the owner form reload;
' flagCanClose links the OK, closing and closed handlers.
Imports System.IO
Imports DevExpress.XtraEditors
Public Class dlgDrawingNewEdit
    ''' <summary>
    ''' True from the start of the constructor until Load has filled the controls and set up the
    ''' buttons.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set to True by cbtOK_Click before closing, which makes FormClosing show SplashUpdated.
    ''' FormClosed overwrites it with the result of ManageFrame("Close", ...).
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' One of "New", "Edit" or "View". It picks the read-only state, the enabled buttons, the path
    ''' entry used on double-click and the save branch in cbtOK_Click.
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Full path of the file picked in dlgLoadFile, used as the copy source.
    ''' </summary>
    Private flagFilePathToEnclose As String = ""
    ''' <summary>
    ''' Bare file name, relative to a vessel path entry. It first holds the record's stored name and
    ''' later the name returned by GenerateFileName.
    ''' </summary>
    Private flagFileToEnclose As String = ""
    Private VesselConnectionString As String = ""
    ''' <summary>
    ''' Caller tag ("ComponentNewEdit", "DrawingsManager" or "ComponentsManager"). It decides which
    ''' owner type cbtOK_Click casts to and refreshes.
    ''' </summary>
    Public flagOpenFrom As String = ""

    Private Vessel As clsVessel
    Private DrawingEdited As clsMADrawing

    ''' <summary>
    ''' The drawing is passed ByRef and kept as DrawingEdited, so the fields cbtOK_Click sets are on
    ''' the same object the caller holds.
    ''' </summary>
    Public Sub New(ByRef relDrawingEdited As clsMADrawing, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        flagCanClose = False
        Vessel = relVessel
        VesselConnectionString = Vessel.DatabaseConnectionString
        DrawingEdited = relDrawingEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' The spell checker culture follows the vessel database language. Any value other than
        ' "Polish" or "English" leaves the designer's culture unchanged.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim MyCultureInfo As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = MyCultureInfo
            Case "English"
                Dim MyCultureInfo As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = MyCultureInfo
        End Select
    End Sub

    Private Sub dlgDrawingNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The graphics object is only needed to read the screen DPI and is disposed right after
        ' the font adjustment.
        Dim grD = Me.CreateGraphics()

        ' At 96 DPI the designer fonts are kept. Otherwise each listed font is rescaled by
        ' 100/DpiX; for example, an 8.25 pt font at 120 DPI becomes 8.25*100/120 = 6.875 pt.
        If grD.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / grD.DpiX))
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size * 100 / grD.DpiX), FontStyle.Bold)
            Me.cbtSaveDrawingFile.Font = New Font(Me.cbtSaveDrawingFile.Font.FontFamily, (Me.cbtSaveDrawingFile.Font.Size * 100 / grD.DpiX))
            Me.cbtLoadDrawingFile.Font = New Font(Me.cbtLoadDrawingFile.Font.FontFamily, (Me.cbtLoadDrawingFile.Font.Size * 100 / grD.DpiX))
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size * 100 / grD.DpiX))
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size * 100 / grD.DpiX))
            Me.txtDrawingTitle.Font = New Font(Me.txtDrawingTitle.Font.FontFamily, (Me.txtDrawingTitle.Font.Size * 100 / grD.DpiX))
            Me.txtDrawingDescription.Font = New Font(Me.txtDrawingDescription.Font.FontFamily, (Me.txtDrawingDescription.Font.Size * 100 / grD.DpiX))
            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, (Me.LabelControl1.Font.Size * 100 / grD.DpiX))
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, (Me.LabelControl2.Font.Size * 100 / grD.DpiX))
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, (Me.LabelControl3.Font.Size * 100 / grD.DpiX))
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        grD.Dispose()
        ' Size is restored before the data is loaded, and procSetUpButtons runs after
        ' procGetDrawingData so the caption uses the loaded title.
        GetFormSize(Me, True)
        procGetDrawingData()

        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub dlgDrawingNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints the main form when this dialog loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgDrawingNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)
        ' ManageFrame is called with the same "DRAWDLG" tag and mode as the dialog. Its Boolean
        ' result is stored in flagCanClose.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "DRAWDLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgDrawingNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' In "View" mode closing is never intercepted. In the other modes, a close without OK
        ' (flagCanClose False) just sets the flag and closes, while a close after a successful OK
        ' first shows SplashUpdated modally.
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

    ''' <summary>
    ''' Reads the error text that the Validating handlers left in provErrEntry. A non-empty text
    ''' shows it in a message box, moves focus back to the control and returns True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            ' Invalid field found
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            ' No error message has been set for this control
            funIsInvalidField = False
        End If
    End Function

    ''' <summary>
    ''' Only the error provider text is changed. cancel_event is a ByVal copy, so setting it here
    ''' does not reach the caller's CancelEventArgs; an empty box simply gets the "Empty field"
    ''' message.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtDrawingTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtDrawingTitle.Validating
        procValidateTxtNoEmptyDX(txtDrawingTitle, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean
        ' Moving focus onto the title and then away to btnHelp makes the title's Validating event
        ' fire, so provErrEntry holds a fresh error text before funIsInvalidField reads it.
        Me.txtDrawingTitle.Focus()
        btnHelp.Focus()

        If funIsInvalidField(txtDrawingTitle) Then
            Return False
        ElseIf DrawingEdited.DrawingFileName = "" Then
            provErrEntry.SetError(Me.picDrawing, "No drawing file selected!")
            Return False
        Else
            provErrEntry.SetError(Me.picDrawing, "")
        End If
        Return True
    End Function

    Private Sub procGetDrawingData()
        With DrawingEdited
            txtDrawingTitle.Text = .DrawingTitle
            txtDrawingDescription.Text = .DrawingDescription

            ' The stored name is relative; it is joined to vessel path entry 2, where saved
            ' drawings are read from.
            flagFileToEnclose = .DrawingFileName
        End With

        Dim drawingExists As Boolean = True

        Try
            ' Any exception while building or probing this path shows the No_preview_128 resource
            ' instead of an image.
            Dim drawingFull As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & flagFileToEnclose)

            drawingExists = drawingFull.Exists

            If drawingExists Then
                If drawingExists = True Then
                    With Vessel.VesselPaths.VesselPathCollection(2)
                        ' LoadAsync loads the picture in the background, so Load continues without
                        ' waiting for it.
                        picDrawing.LoadAsync(.Path + flagFileToEnclose)
                    End With
                End If
            Else
                ' A record whose file is missing from entry 2 shows an empty box with the "No
                ' drawing loaded" text.
                picDrawing.Image = Nothing
                picDrawing.Text = "No drawing loaded"
            End If
        Catch installex As Exception
            picDrawing.Image = My.Resources.No_preview_128
        End Try
    End Sub

    Private Sub procSetUpButtons()
        ' Rerun after every file load, so the caption and buttons follow the current
        ' DrawingFileName.
        Me.Text = "Drawing: " & DrawingEdited.DrawingTitle & " - [" & flagOpenMode & "]"
        txtDrawingTitle.Properties.ReadOnly = False
        txtDrawingDescription.Properties.ReadOnly = False
        ' Loading a file is allowed only in "New" and "Edit". Saving a copy is allowed only in
        ' "Edit" or "View" with a file name set, since cbtSaveDrawingFile_Click reads from entry
        ' 2. In "New" the file stays in entry 5 until OK.
        Select Case flagOpenMode
            Case "New"
                txtDrawingTitle.Properties.ReadOnly = False
                txtDrawingDescription.Properties.ReadOnly = False
                Select Case DrawingEdited.DrawingFileName
                    Case Is <> ""
                        cbtLoadDrawingFile.Enabled = True
                        cbtSaveDrawingFile.Enabled = False
                    Case ""
                        cbtLoadDrawingFile.Enabled = True
                        cbtSaveDrawingFile.Enabled = False
                End Select
            Case "Edit"
                txtDrawingTitle.Properties.ReadOnly = False
                txtDrawingDescription.Properties.ReadOnly = False
                Select Case DrawingEdited.DrawingFileName
                    Case Is <> ""
                        cbtLoadDrawingFile.Enabled = True
                        cbtSaveDrawingFile.Enabled = True
                    Case ""
                        cbtLoadDrawingFile.Enabled = True
                        cbtSaveDrawingFile.Enabled = False
                End Select
            Case "View"
                txtDrawingTitle.Properties.ReadOnly = True
                txtDrawingDescription.Properties.ReadOnly = True
                Select Case DrawingEdited.DrawingFileName
                    Case Is <> ""
                        cbtLoadDrawingFile.Enabled = False
                        cbtSaveDrawingFile.Enabled = True
                    Case ""
                        cbtLoadDrawingFile.Enabled = False
                        cbtSaveDrawingFile.Enabled = False
                End Select
        End Select
    End Sub

    Private Sub cbtLoadDrawingFile_Click(sender As Object, e As EventArgs) Handles cbtLoadDrawingFile.Click
        dlgLoadFile.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        ' Every outcome except a successful copy resets DrawingFileName to DrawingFileNameGhost
        ' and tells the user no file was enclosed.
        If dlgLoadFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            flagFilePathToEnclose = dlgLoadFile.FileName
            flagFileToEnclose = dlgLoadFile.SafeFileName

            Dim fiFileToEnclose As New System.IO.FileInfo(flagFilePathToEnclose)

            If fiFileToEnclose.Exists Then
                ' DrawingMaxSize is in kB. For example, with 500 the limit is 500*1024 = 512000
                ' bytes, and a 512001-byte file is refused.
                If fiFileToEnclose.Length <= frmZALVINIA.ZALVINIA.DrawingMaxSize * 1024 Then
                    ' The safe name read above is replaced by GenerateFileName's result. The copy
                    ' into entry 5 overwrites any file with that name.
                    flagFileToEnclose = DrawingEdited.GenerateFileName(flagFilePathToEnclose)
                    fiFileToEnclose.CopyTo(Vessel.VesselPaths.VesselPathCollection(5).Path & flagFileToEnclose, True)
                    DrawingEdited.DrawingFileName = flagFileToEnclose
                    ' The preview is loaded from the entry 5 copy, not from the user's original
                    ' path.
                    picDrawing.LoadAsync(Vessel.VesselPaths.VesselPathCollection(5).Path & flagFileToEnclose)
                    ' Clears the "No drawing file selected" error that funValidateControls may
                    ' have set.
                    provErrEntry.SetError(picDrawing, "")
                Else
                    DrawingEdited.DrawingFileName = DrawingEdited.DrawingFileNameGhost
                    XtraMessageBox.Show("File size abowe " & frmZALVINIA.ZALVINIA.DrawingMaxSize.ToString & " kB. No drawing file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                DrawingEdited.DrawingFileName = DrawingEdited.DrawingFileNameGhost
                XtraMessageBox.Show("Drawing file not found", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            DrawingEdited.DrawingFileName = DrawingEdited.DrawingFileNameGhost
            XtraMessageBox.Show("No drawing file enclosed", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        procSetUpButtons()
    End Sub

    Private Sub cbtSaveDrawingFile_Click(sender As Object, e As EventArgs) Handles cbtSaveDrawingFile.Click
        With DrawingEdited
            ' Nothing happens when the record has no file name.
            If .DrawingFileName <> "" Then
                Try
                    Dim fiFileToEnclose As FileInfo = New FileInfo(Vessel.VesselPaths.VesselPathCollection(2).Path & .DrawingFileName)
                    Select Case fiFileToEnclose.Exists
                        Case True
                            ' The save dialog offers the source file's extension, and the copy
                            ' overwrites an existing target. Any exception from the dialog or the
                            ' copy ends in the "No drawing saved" message.
                            dlgSaveEnclosed.DefaultExt = fiFileToEnclose.Extension
                            dlgSaveEnclosed.FileName = "Drawing name"
                            dlgSaveEnclosed.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
                            If dlgSaveEnclosed.ShowDialog = Windows.Forms.DialogResult.OK Then
                                fiFileToEnclose.CopyTo(dlgSaveEnclosed.FileName, True)
                                XtraMessageBox.Show("Drawing saved as: " & dlgSaveEnclosed.FileName, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Case Else
                            XtraMessageBox.Show("Drawing: " & .DrawingFileName & " not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                Catch ex As Exception
                    XtraMessageBox.Show("No drawing saved!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
        End With
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' flagCanClose is still False here, so FormClosing closes without the splash and the
        ' record object is left unchanged by this dialog.
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim myRetVal As Integer = 0
        Dim myCurrTitle As String = ""
        ' "View" mode skips validation and saving entirely.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
        ElseIf funValidateControls() Then
            flagCanClose = True
            With DrawingEdited
                ' The title before this edit is kept so the "Edit" branch can tell a clash with
                ' this same record from a clash with another one.
                myCurrTitle = .DrawingTitle
                .DrawingTitle = Me.txtDrawingTitle.Text
                .DrawingDescription = Me.txtDrawingDescription.Text
                Select Case flagOpenMode
                    Case "New"
                        ' A duplicate title sets flagCanClose False, so UpdateNew is skipped and
                        ' myRetVal stays 0. The "Drawing not added" message then follows the
                        ' duplicate message and the dialog stays open.
                        If .IsDrawing(Me.txtDrawingTitle.Text, Vessel.DatabaseConnectionString) Then
                            XtraMessageBox.Show("Drawing: " & Me.txtDrawingTitle.Text & " with this name already in database. Change drawing name.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            flagCanClose = False
                        Else
                            flagCanClose = True
                        End If
                        Select Case flagOpenFrom
                            Case "ComponentNewEdit"
                                If flagCanClose Then myRetVal = .UpdateNew(False, "")
                                ' Only a return value of exactly 1 counts as success. The file is
                                ' moved from entry 5 to entry 2 only after the database write.
                                If myRetVal <> 1 Then
                                    XtraMessageBox.Show("Drawing not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    If .DrawingFileName <> "" Then
                                        Dim fiEnclosureFile As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path + .DrawingFileName)
                                        fiEnclosureFile.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path + .DrawingFileName, True)
                                        fiEnclosureFile.Delete()
                                    End If
                                    ' DirectCast needs the owner to be a dlgComponentNewEdit; any
                                    ' other owner throws InvalidCastException here.
                                    DirectCast(Me.Owner, IXNOVO.dlgComponentNewEdit).ReloadCmbDrawings()
                                    flagCanClose = True
                                    Me.Close()
                                End If

                            Case "DrawingsManager"

                            Case "ComponentsManager"

                        End Select
                    Case "Edit"
                        ' IsDrawing finding the title is accepted only if the new title equals the
                        ' old one. For example, keeping "Pump A" passes, but renaming to an
                        ' existing "Pump B" shows the message and keeps the dialog open.
                        If Not .IsDrawing(Me.txtDrawingTitle.Text, Vessel.DatabaseConnectionString) Then
                            flagCanClose = True
                        Else
                            'trzebaby sprawdzic czy to jest title ktory edytujemy
                            If Me.DrawingEdited.DrawingTitle = myCurrTitle Then
                                flagCanClose = True
                            Else
                                XtraMessageBox.Show("Drawing: " & Me.txtDrawingTitle.Text & " with this name already in database. Change drawing name.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                flagCanClose = False
                            End If
                        End If

                        Select Case flagOpenFrom
                            Case "ComponentNewEdit"
                                ' A rejected title leaves myRetVal at 0, so the "not updated"
                                ' message is shown and nothing is written.
                                If flagCanClose Then myRetVal = .UpdateEdit(False, "")
                                If myRetVal <> 1 Then
                                    XtraMessageBox.Show("Drawing not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    ' A name equal to DrawingFileNameGhost means no new file was
                                    ' loaded in this session, so there is nothing in entry 5 to
                                    ' move.
                                    If (.DrawingFileName <> "") And (.DrawingFileName <> .DrawingFileNameGhost) Then
                                        Dim fiEnclosureFile As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path + .DrawingFileName)
                                        fiEnclosureFile.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path + .DrawingFileName, True)
                                        fiEnclosureFile.Delete()
                                    End If
                                    DirectCast(Me.Owner, IXNOVO.dlgComponentNewEdit).ReloadCmbDrawings()
                                    flagCanClose = True
                                    Me.Close()
                                End If
                            Case "DrawingsManager"
                                ' Same save and move steps as the "ComponentNewEdit" branch, but
                                ' the owner is a frmDrawingsManager, refreshed for this record's
                                ' ItemStamp.
                                If flagCanClose Then myRetVal = .UpdateEdit(False, "")
                                If myRetVal <> 1 Then
                                    XtraMessageBox.Show("Drawing not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    If (.DrawingFileName <> "") And (.DrawingFileName <> .DrawingFileNameGhost) Then
                                        Dim fiEnclosureFile As New System.IO.FileInfo(Vessel.VesselPaths.VesselPathCollection(5).Path + .DrawingFileName)
                                        fiEnclosureFile.CopyTo(Vessel.VesselPaths.VesselPathCollection(2).Path + .DrawingFileName, True)
                                        fiEnclosureFile.Delete()

                                    End If
                                    ' DirectCast needs the owner to be a frmDrawingsManager; any
                                    ' other owner throws InvalidCastException here.
                                    DirectCast(Me.Owner, IXNOVO.frmDrawingsManager).RefreshData(.ItemStamp, "Edit")
                                    flagCanClose = True
                                    Me.Close()
                                End If
                            Case "ComponentsManager"

                        End Select
                End Select
            End With
        Else
            ' Validation failed. The dialog stays open with the error shown by funIsInvalidField
            ' or on the picture box.
            flagCanClose = False
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        With frmZALVINIA
            ' The help page is shown either in the application's frmHelp window or through the
            ' shell's default handler. Help languages other than "English" and "Polish" set no
            ' page.
            Select Case .ZALVINIA.HelpFilesViewer
                Case "Help viewer"
                    ' The help window opens only when ManageFrame allows another "Help" frame;
                    ' otherwise the user is told no more windows can open.
                    If .ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                        Dim frmHelpShow As New frmHelp

                        frmHelpShow.HelpDirectoryOnLine = "http://www." + .ZALVINIA.HelpDirectoryOnLine + "/"
                        frmHelpShow.HelpDirectoryLocal = .ZALVINIA.HelpDirectoryLocal

                        Select Case .ZALVINIA.HelpFilesLocation
                            Case "On-line"
                                ' "On-line" help falls back to "Local server" when
                                ' TestInternetConnection reports no connection. The browser branch
                                ' below has no such fallback.
                                If .ZALVINIA.TestInternetConnection = False Then
                                    frmHelpShow.HelpFilesLocation = "Local server"
                                Else
                                    frmHelpShow.HelpFilesLocation = "On-line"
                                End If
                                Select Case .ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelpShow.HelpFile = "14100_DrawingsNewEditDelete.html"
                                    Case "Polish"
                                        frmHelpShow.HelpFile = "14100_DrawingsNewEditDeletePOL.html"
                                End Select
                            Case "Local server"
                                frmHelpShow.HelpFilesLocation = "Local server"
                                Select Case .ZALVINIA.HelpLanguage
                                    Case "English"
                                        frmHelpShow.HelpFile = "14100_DrawingsNewEditDelete.html"
                                    Case "Polish"
                                        frmHelpShow.HelpFile = "14100_DrawingsNewEditDeletePOL.html"
                                End Select
                        End Select
                        frmHelpShow.Show()
                    Else
                        XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Case "Web browser"
                    Select Case .ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            Select Case .ZALVINIA.HelpLanguage
                                Case "English"

                                    ' Process.Start hands the built address to the shell, which
                                    ' opens it in the default browser.
                                    Process.Start("http://www." + .ZALVINIA.HelpDirectoryOnLine + "/14100_DrawingsNewEditDelete.html")
                                Case "Polish"
                                    Process.Start("http://www." + .ZALVINIA.HelpDirectoryOnLine + "/14100_DrawingsNewEditDeletePOL.html")
                            End Select
                        Case "Local server"
                            Select Case .ZALVINIA.HelpLanguage
                                Case "English"
                                    ' The local help directory is joined straight to the page
                                    ' name, so it is expected to end with a separator.
                                    Process.Start(.ZALVINIA.HelpDirectoryLocal + "14100_DrawingsNewEditDelete.html")
                                Case "Polish"
                                    Process.Start(.ZALVINIA.HelpDirectoryLocal + "14100_DrawingsNewEditDeletePOL.html")
                            End Select
                    End Select
            End Select
        End With
    End Sub

    Private Sub picDrawing_DoubleClick(sender As Object, e As EventArgs) Handles picDrawing.DoubleClick
        ' Opens the drawing with the shell's associated program. "New" looks in entry 5, where
        ' loaded files wait until OK, while "Edit" and "View" look in entry 2.
        Select Case flagOpenMode
            Case "New"
                If DrawingEdited.DrawingFileName <> "" Then
                    Try
                        ' A failed start (for example a missing file) is reported as "not found"
                        ' instead of raising an error.
                        Process.Start(Vessel.VesselPaths.VesselPathCollection(5).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        XtraMessageBox.Show("Drawing file not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            Case "Edit"
                If DrawingEdited.DrawingFileName <> "" Then
                    Try
                        Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        XtraMessageBox.Show("Drawing file not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            Case "View"
                If DrawingEdited.DrawingFileName <> "" Then
                    Try
                        Process.Start(Vessel.VesselPaths.VesselPathCollection(2).Path & DrawingEdited.DrawingFileName)
                    Catch ex As Exception
                        XtraMessageBox.Show("Drawing file not found.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try

                End If
        End Select
    End Sub

End Class
