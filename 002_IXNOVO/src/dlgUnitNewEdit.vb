' Presents a modal dialog for creating, editing or viewing one unit record, with a Polish title,
' an English title and remarks, bound to a clsMAUnit supplied by the caller. The constructor
' captures the vessel settings, Load scales the fonts and fills the editors, and OK validates both
' titles, writes the editor text back into the unit object and saves it through UpdateNew or
' UpdateEdit. A successful save stores the unit's ItemStamp as the selected grid key of the units
' manager frame and asks the owning manager to refresh. flagCanClose is shared between cbtOK_Click
' and FormClosing to decide whether the update splash appears when the dialog closes.
Imports DevExpress.XtraEditors
Imports System.Globalization

Public Class dlgUnitNewEdit
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True only by OK; FormClosing reads it to choose between a quiet close and showing
    ''' SplashUpdated, so Cancel closes without the splash.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared against "New", "Edit" and "View"; any other value leaves the editors writable and
    ''' makes OK validate but save nothing.
    ''' </summary>
    Public flagOpenMode As String
    Private ConnectionString As String = ""
    Private VesselsConnectionString As String = ""
    ''' <summary>
    ''' Only "UnitsManager" triggers a refresh of the owner, which must then be a frmUnitsManager
    ''' for the cast in cbtOK_Click to succeed.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Copied from the vessel; "Mail" and "FTP" map to a False or True first argument of UpdateNew
    ''' and UpdateEdit, while any other value leaves Result at zero, so the save is reported as
    ''' failed.
    ''' </summary>
    Private SynchronizationType As String = ""

    Private Vessel As clsVessel
    ''' <summary>
    ''' Received ByRef, but it is an object reference, so the edits made in cbtOK_Click change the
    ''' caller's instance directly.
    ''' </summary>
    Private UnitEdited As clsMAUnit


    ''' <summary>
    ''' Only stores state here; the editors are filled later in Load.
    ''' </summary>
    Public Sub New(ByRef relUnitEdited As clsMAUnit, ByVal relVessel As clsVessel, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False
        Vessel = relVessel
        ConnectionString = Vessel.DatabaseConnectionString
        VesselsConnectionString = Vessel.VesselsConnectionString
        SynchronizationType = Vessel.SynchronizationType
        UnitEdited = relUnitEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' Switches the spell checker between Polish and US English; any other database language
        ' leaves its designer-set culture unchanged.
        Select Case Vessel.VesselStatus.DBLanguage
            Case "Polish"
                Dim MyCultureInfo As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = MyCultureInfo
            Case "English"
                Dim MyCultureInfo As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = MyCultureInfo
        End Select
    End Sub

    Private Sub dlgUnitNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim loGraphics As Graphics

        loGraphics = Me.CreateGraphics()

        ' At the standard 96 DPI the designer fonts are kept; at any other DPI each listed font is
        ' rescaled.
        If loGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Size is multiplied by 100/DpiX, e.g. a 9 pt font at 120 DPI becomes 9*100/120 = 7.5
            ' pt, and at 144 DPI 6.25 pt.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / CSng(loGraphics.DpiX), FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.txtUnitTitle.Font = New Font(Me.txtUnitTitle.Font.FontFamily, Me.txtUnitTitle.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.txtUnitTitleEng.Font = New Font(Me.txtUnitTitleEng.Font.FontFamily, Me.txtUnitTitleEng.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.txtRemarks.Font = New Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / CSng(loGraphics.DpiX))
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        loGraphics.Dispose()
        loGraphics = Nothing
        ' Restores the saved size, then fills the editors and locks them by mode; FormClosed
        ' stores the size back with SaveFormSize.
        modCom.GetFormSize(Me, True)
        procGetUnitData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Repaints the main form whenever focus moves away from this dialog.
    ''' </summary>
    Private Sub dlgUnitNewEdit_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' Persists the size and reports the close of the UNITDLG frame to the frame manager, passing
    ''' the open mode.
    ''' </summary>
    Private Sub dlgUnitNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        modCom.SaveFormSize(Me, Nothing)
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "UNITDLG", 1, flagOpenMode)
    End Sub

    ''' <summary>
    ''' e.Cancel is set False in every branch, so closing is never blocked, and View skips the flag
    ''' entirely. While flagCanClose is still False (Cancel, the close box, or after failed
    ''' validation) it is set True and the form closes quietly; when OK has already set it True,
    ''' SplashUpdated is shown modally first.
    ''' </summary>
    Private Sub dlgUnitNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If flagOpenMode = "View" Then
        Else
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
    ''' Copies the unit's Polish title, English title and description into the editors; cbtOK_Click
    ''' writes them back in the same pairing.
    ''' </summary>
    Private Sub procGetUnitData()
        With UnitEdited
            Me.txtUnitTitle.Text = .UnitTitle
            Me.txtUnitTitleEng.Text = .UnitTitleEng
            Me.txtRemarks.Text = .UnitDescription
        End With
    End Sub

    ''' <summary>
    ''' The caption uses the title as loaded, e.g. "Unit: Box - [Edit]".
    ''' </summary>
    Private Sub procSetUpButtons()

        Me.Text = "Unit: " & UnitEdited.UnitTitle & " - [" & flagOpenMode & "]"

        ' All editors start writable, so an unrecognised mode behaves like New or Edit.
        txtUnitTitle.Properties.ReadOnly = False
        txtUnitTitleEng.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode
            Case "New"
                txtUnitTitle.Properties.ReadOnly = False
                txtUnitTitleEng.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                txtUnitTitle.Properties.ReadOnly = False
                txtUnitTitleEng.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            ' View locks every editor; cbtOK_Click then only closes.
            Case "View"
                txtUnitTitle.Properties.ReadOnly = True
                txtUnitTitleEng.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select

    End Sub

    ''' <summary>
    ''' Reads the error provider text for the control: a non-empty string (its Length converts to
    ''' True) is shown in an error box, focus returns to the control and the field is reported
    ''' invalid; empty text means valid.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

#Region "Validations"
    ''' <summary>
    ''' Sets or clears the provider error that funIsInvalidField later reads. Only zero-length text
    ''' counts as empty, so a title of spaces passes. The flag arrives by value, so the caller's
    ''' e.Cancel is left as it was and focus may leave an empty field; the error is caught when OK
    ''' is pressed.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(myTextBox As TextEdit, cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Both title editors share the empty-field rule; txtRemarks has no validation and may stay
    ''' empty.
    ''' </summary>
    Private Sub txtUnitTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUnitTitle.Validating
        procValidateTxtNoEmptyDX(txtUnitTitle, e.Cancel)
    End Sub

    Private Sub txtUnitTitleEng_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUnitTitleEng.Validating
        procValidateTxtNoEmptyDX(txtUnitTitleEng, e.Cancel)
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only when neither title editor carries a provider error.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        ' Focusing the editor and then btnHelp moves focus off it, which raises its Validating
        ' event and refreshes the error even if the user never visited the field. Checks stop at
        ' the first invalid title, so the Polish one is reported first.
        txtUnitTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtUnitTitle) Then
            Return False
            Exit Function
        End If

        txtUnitTitleEng.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtUnitTitleEng) Then
            Return False
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the unit help page in the configured viewer and location; HelpLanguage picks the
    ''' English page or the one with the POL suffix.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim frmHlp As frmHelp

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The frame manager decides whether another help window may open; if it refuses, a
                ' message is shown instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then ' Help: Help Viewer frame
                    frmHlp = New frmHelp
                    frmHlp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHlp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line is used only when the connection test passes; otherwise the
                            ' local server copy is used.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection Then
                                frmHlp.HelpFilesLocation = "On-line"
                            Else
                                frmHlp.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHlp.HelpFile = "9110_UnitsNewEditDelete.html"
                                Case "Polish"
                                    frmHlp.HelpFile = "9110_UnitsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHlp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHlp.HelpFile = "9110_UnitsNewEditDelete.html"
                                Case "Polish"
                                    frmHlp.HelpFile = "9110_UnitsNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHlp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "",
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' Browser mode hands the address to the shell without asking the frame manager, so no
            ' window limit applies there.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "9110_UnitsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "9110_UnitsNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined to the file name directly, so it
                                ' must already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9110_UnitsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9110_UnitsNewEditDeletePOL.html")
                        End Select

                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Leaves flagCanClose as it is, normally False, so FormClosing closes without the splash.
    ''' </summary>
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim Result As Integer = 0
        ' In View the flag is set, but FormClosing ignores it in that mode, so no splash appears.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
        Else
            ' On failure the dialog stays open with focus on the faulty title and flagCanClose
            ' reset to False.
            If funValidateControls() Then

                ' The editor values and the current time are written into the caller's object
                ' before any duplicate check or save, so they remain there even when the save is
                ' refused.
                With UnitEdited
                    .UnitTitle = txtUnitTitle.Text
                    .UnitTitleEng = txtUnitTitleEng.Text
                    .UnitDescription = txtRemarks.Text
                    .DateModified = Date.Now
                    Select Case flagOpenMode
                        Case "New"
                            ' Duplicate checking follows the database language: the Polish title
                            ' is checked with IsUnit, the English one with IsUnitENG, both against
                            ' the vessels database.
                            Select Case Vessel.VesselStatus.DBLanguage
                                Case "Polish"
                                    If Not .IsUnit(.UnitTitle, VesselsConnectionString) Then
                                        ' FTP passes True and Mail False as the first UpdateNew
                                        ' argument; other sync types skip the call, and Result
                                        ' stays 0.
                                        Select Case SynchronizationType
                                            Case "Mail"
                                                Result = .UpdateNew(False, False, "")
                                            Case "FTP"
                                                Result = .UpdateNew(True, False, "")
                                        End Select
                                        ' Only a return of exactly 1 counts as saved; any other
                                        ' value is reported as the unit already existing.
                                        If Result = 1 Then
                                            ' The unit's stamp becomes the grid selection in the
                                            ' units manager frame, and the refresh below receives
                                            ' the same key.
                                            frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = .ItemStamp
                                            Select Case flagOpenFrom
                                                Case "UnitsManager"
                                                    CType(Me.Owner, frmUnitsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey, flagOpenMode)
                                                Case ""
                                            End Select
                                        Else
                                            XtraMessageBox.Show("Unit not added. Unit already exists.", "",
                                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                    Else
                                        XtraMessageBox.Show("Unit already exists.", "",
                                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                Case "English"
                                    If Not .IsUnitENG(.UnitTitleEng, VesselsConnectionString) Then
                                        Select Case SynchronizationType
                                            Case "Mail"
                                                Result = .UpdateNew(False, False, "")
                                            Case "FTP"
                                                Result = .UpdateNew(True, False, "")
                                        End Select
                                        If Result = 1 Then
                                            frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = .ItemStamp
                                            Select Case flagOpenFrom
                                                Case "UnitsManager"
                                                    CType(Me.Owner, frmUnitsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey, flagOpenMode)
                                                Case ""
                                            End Select
                                        Else
                                            XtraMessageBox.Show("Unit not added. Unit already exists.", "",
                                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        End If
                                    Else
                                        XtraMessageBox.Show("Unit already exists.", "",
                                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                            End Select

                        ' Edit saves without a duplicate check, using the same Mail/FTP mapping; a
                        ' Result other than 1 reports that the update failed.
                        Case "Edit"
                            Select Case SynchronizationType
                                Case "Mail"
                                    Result = .UpdateEdit(False, False, "")
                                Case "FTP"
                                    Result = .UpdateEdit(True, False, "")
                            End Select
                            If Result = 1 Then
                                frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "UnitsManager"
                                        CType(Me.Owner, frmUnitsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("UnitsManager").ItemSelectedKeys("gridUnit").ItemKey, flagOpenMode)
                                    Case ""
                                End Select
                            Else
                                XtraMessageBox.Show("Unit not updated.", "",
                                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                    End Select
                End With
                ' Reached after every save attempt, successful or not, so the dialog always closes
                ' once validation passes, and FormClosing then shows the splash.
                flagCanClose = True
                Me.Close()
            Else
                flagCanClose = False
            End If
        End If


    End Sub
End Class
