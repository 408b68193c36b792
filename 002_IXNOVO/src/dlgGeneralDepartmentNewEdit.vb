' Dialog that creates, edits or shows one general department record, held in a
' clsMAGeneralDepartment that the caller passes in. The constructor stores the record, the open
' mode and the caller name. Load scales fonts on screens that are not 96 DPI, restores the saved
' size, copies the record into the controls and sets which fields are read-only for the mode. OK
' validates title and letter through the error provider, writes the controls back into the record,
' saves it as new or edited and tells the general departments manager which row to refresh.
' flagCanClose links the OK handler to FormClosing, which shows the update splash only after a
' successful save.
Imports System.ComponentModel
Imports System.Data.Common
Imports DevExpress.XtraEditors

Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraScheduler.Native

Public Class dlgGeneralDepartmentNewEdit
    ''' <summary>
    ''' Set True from construction until Load has finished filling the controls from the record.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True by cbtOK_Click after a successful save; FormClosing reads it to decide whether to
    ''' show SplashUpdated, and FormClosed overwrites it with the result of ManageFrame.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' One of "New", "Edit" or "View"; it drives field locking, the window caption, the save path
    ''' and the closing behaviour.
    ''' </summary>
    Public flagOpenMode As String
    Dim VesselsConnectionString As String = ""
    ''' <summary>
    ''' Name of the window that opened the dialog; only "GeneralDepartmentsManager" makes OK refresh
    ''' the owner grid.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' The caller's record object itself; OK writes the edited values straight into it before
    ''' saving.
    ''' </summary>
    Dim GeneralDepartmentEdited As clsMAGeneralDepartment

    Public Sub New(ByRef relGeneralDepartmentEdited As clsMAGeneralDepartment, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        ' This call is required by the designer.
        InitializeComponent()
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        GeneralDepartmentEdited = relGeneralDepartmentEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom
        ' Only the Polish and English system languages set the spell checker culture; any other
        ' value leaves the designer default in place.
        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
            Case "Polish"
                Dim culture As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = culture
            Case "English"
                Dim culture As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = culture
        End Select

    End Sub

    Private Sub dlgGeneralDepartmentNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim g As Graphics = Me.CreateGraphics()
        ' At 100% scaling the designer font sizes are used as they are.
        If g.DpiX = 96 Then '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 96 DPI = 100 % 
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else 'if not 96 DPI (100 %) then I SET FONTS IN CONTROLS SIZE 8.25
            ' Each font is divided by DpiX/100, e.g. at 120 DPI a 8.25 pt font becomes
            ' 8.25*100/120 = 6.875 pt, which offsets the system scaling so text keeps its designed
            ' size.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 100 / g.DpiX))
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size * 100 / g.DpiX), FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, (Me.cbtOK.Font.Size * 100 / g.DpiX))
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size * 100 / g.DpiX))
            Me.txtGeneralDepartmentTitle.Font = New System.Drawing.Font(Me.txtGeneralDepartmentTitle.Font.FontFamily, (Me.txtGeneralDepartmentTitle.Font.Size * 100 / g.DpiX))
            Me.txtGeneralDepartmentLetter.Font = New System.Drawing.Font(Me.txtGeneralDepartmentLetter.Font.FontFamily, (Me.txtGeneralDepartmentLetter.Font.Size * 100 / g.DpiX))
            Me.cmbCompanyDepartment.Font = New System.Drawing.Font(Me.cmbCompanyDepartment.Font.FontFamily, (Me.cmbCompanyDepartment.Font.Size * 100 / g.DpiX))
            Me.txtRemarks.Font = New System.Drawing.Font(Me.txtRemarks.Font.FontFamily, (Me.txtRemarks.Font.Size * 100 / g.DpiX))
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        g.Dispose()
        ' The size is restored before the data is loaded, so the controls are filled at their
        ' final layout.
        modCom.GetFormSize(Me, True)
        procGetGeneralDepartmentData()
        ' Must run after procGetGeneralDepartmentData, because the caption reads the record's
        ' title.
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    Private Sub dlgGeneralDepartmentNewEdit_Deactivate(sender As Object, e As EventArgs) Handles MyBase.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgGeneralDepartmentNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        modCom.SaveFormSize(Me, Nothing)
        ' The ManageFrame result replaces flagCanClose, so the value the OK handler left there is
        ' not kept after the form has closed.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "GENDDLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgGeneralDepartmentNewEdit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In View mode nothing was saved, so no splash is shown.
        If flagOpenMode <> "View" Then
            ' False here means closing came from Cancel or the window's close box without a save,
            ' so the dialog just closes. True means OK saved the record, so the update splash is
            ' shown first. Closing is never cancelled on either path.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub procGetGeneralDepartmentData()

        ' Plain copy of the four record fields into the controls, with no validation; empty values
        ' give empty controls.
        With GeneralDepartmentEdited
            txtGeneralDepartmentTitle.Text = .GeneralDepartmentTitle
            txtGeneralDepartmentLetter.Text = .GeneralDepartmentLeter
            cmbCompanyDepartment.Text = .CompanyDepartment
            txtRemarks.Text = .GeneralDepartmentDescription
        End With
    End Sub

    Private Sub procSetUpButtons()
        ' Chr(91) and Chr(93) are square brackets, so an edited "Deck" record gives the caption
        ' "General department: Deck - [Edit]".
        Me.Text = "General department: " & GeneralDepartmentEdited.GeneralDepartmentTitle & " - " & Chr(91) & flagOpenMode & Chr(93)
        txtGeneralDepartmentTitle.Properties.ReadOnly = False
        txtGeneralDepartmentLetter.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        Select Case flagOpenMode
            Case "New"
                txtGeneralDepartmentTitle.Properties.ReadOnly = False
                txtGeneralDepartmentLetter.Properties.ReadOnly = False
                cmbCompanyDepartment.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "Edit"
                ' When editing, only access level "9" may change the title and letter, which
                ' identify the record; department and remarks stay editable for everyone.
                If frmZALVINIA.ZALVINIA.User.AccessLevel <> "9" Then
                    txtGeneralDepartmentTitle.Properties.ReadOnly = True
                    txtGeneralDepartmentLetter.Properties.ReadOnly = True
                Else
                    txtGeneralDepartmentTitle.Properties.ReadOnly = False
                    txtGeneralDepartmentLetter.Properties.ReadOnly = False
                End If
                cmbCompanyDepartment.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
            Case "View"
                txtGeneralDepartmentTitle.Properties.ReadOnly = True
                txtGeneralDepartmentLetter.Properties.ReadOnly = True
                cmbCompanyDepartment.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
        End Select

    End Sub


    ''' <summary>
    ''' Reads the error text that a Validating handler left on the control; a non-empty text shows
    ''' it to the user, returns focus to the field and returns True so the caller stops.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString _
                , "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Sets the "empty field" error when the text is empty or when the passed flag is already True,
    ''' and clears it otherwise; the error provider is the only place the result is stored.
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

    Private Sub txtGeneralDepartmentTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtGeneralDepartmentTitle.Validating
        procValidateTxtNoEmptyDX(txtGeneralDepartmentTitle, e.Cancel)
    End Sub

    Private Sub txtGeneralDepartmentLetter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGeneralDepartmentLetter.KeyPress
        ' Lets through control keys such as Backspace and any letter, and swallows everything
        ' else, e.g. "5" or "-" is dropped while "a" and "A" both pass.
        If Char.IsControl(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And Char.IsUpper(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtGeneralDepartmentLetter_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtGeneralDepartmentLetter.Validating
        procValidateTxtNoEmptyDX(txtGeneralDepartmentLetter, e.Cancel)
    End Sub


    Private Function funValidateControls() As Boolean
        ' Focusing each field and then the help button forces that field's Validating event, so
        ' the error provider is up to date before funIsInvalidField reads it. The title is checked
        ' before the letter, and the check stops at the first invalid field.
        txtGeneralDepartmentTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtGeneralDepartmentTitle) Then
            Return False
        End If
        txtGeneralDepartmentLetter.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtGeneralDepartmentLetter) Then
            Return False
        End If
        Return True
    End Function

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim newFrmHelp As frmHelp
        ' "Help viewer" opens the help inside the program window and "Web browser" hands the page
        ' to the default browser through Process.Start. Any other setting, or any help language
        ' other than English or Polish, opens nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame decides whether another help window may be opened; if it refuses,
                ' only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    newFrmHelp = New frmHelp
                    newFrmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    newFrmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local server copy when there is no
                            ' internet connection.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                newFrmHelp.HelpFilesLocation = "Local server"
                            Else
                                newFrmHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrmHelp.HelpFile = "8100_GeneralDepartmentsNewEditDelete.html"
                                Case "Polish"
                                    newFrmHelp.HelpFile = "8100_GeneralDepartmentsNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            newFrmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    newFrmHelp.HelpFile = "8100_GeneralDepartmentsNewEditDelete.html"
                                Case "Polish"
                                    newFrmHelp.HelpFile = "8100_GeneralDepartmentsNewEditDeletePOL.html"
                            End Select
                    End Select
                    newFrmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8100_GeneralDepartmentsNewEditDelete.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8100_GeneralDepartmentsNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8100_GeneralDepartmentsNewEditDelete.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8100_GeneralDepartmentsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' In View mode OK only closes the dialog, setting flagCanClose first.
        If flagOpenMode <> "View" Then
            If funValidateControls() Then
                ' The record is updated before the save checks run, so the caller's object holds
                ' the typed values even when the save fails or a duplicate is found.
                With GeneralDepartmentEdited
                    .GeneralDepartmentTitle = txtGeneralDepartmentTitle.Text
                    .GeneralDepartmentLeter = txtGeneralDepartmentLetter.Text
                    .CompanyDepartment = cmbCompanyDepartment.Text
                    .GeneralDepartmentDescription = txtRemarks.Text
                    Select Case flagOpenMode
                        Case "New" ''''''''''''''''''''''''''''''''''''''''''
                            ' A new record is refused when IsGeneralDepartment finds a matching
                            ' title and letter in the database given by the record's own
                            ' connection string; in that case flagCanClose is not changed and the
                            ' dialog stays open.
                            If Not .IsGeneralDepartment(.GeneralDepartmentTitle, .GeneralDepartmentLeter, .VesselsConnectionString) Then
                                ' UpdateNew must return exactly 1 to count as success; any other
                                ' value shows "not added" and keeps the dialog open.
                                If .UpdateNew(False, "") = 1 Then
                                    ' The new record's ItemStamp becomes the selected key of the
                                    ' manager grid, so its RefreshData can find and select that
                                    ' one row.
                                    frmZALVINIA.ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Item("gridGD").ItemKey = .ItemStamp
                                    Select Case flagOpenFrom
                                        Case "GeneralDepartmentsManager"
                                            ' Owner is cast to frmGeneralDepartmentsManager only
                                            ' when the dialog was opened from that manager; for an
                                            ' empty or other caller name nothing is refreshed.
                                            CType(Me.Owner, frmGeneralDepartmentsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Item("gridGD").ItemKey, flagOpenMode)
                                        Case ""
                                        Case Else
                                    End Select
                                    flagCanClose = True
                                Else
                                    XtraMessageBox.Show("General department not added.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                                    flagCanClose = False
                                End If
                            Else
                                XtraMessageBox.Show("General department already exists.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            End If
                        Case "Edit" ''''''''''''''''''''''''''''''''''''''''''
                            ' Same success rule as for a new record: only a return of 1 leads to
                            ' the refresh and the close.
                            If .UpdateEdit(False, "") = 1 Then
                                frmZALVINIA.ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Item("gridGD").ItemKey = .ItemStamp 'refresh one record only - faster !
                                Select Case flagOpenFrom
                                    Case "GeneralDepartmentsManager"
                                        CType(Me.Owner, frmGeneralDepartmentsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames.Item("GeneralDepartmentsManager").ItemSelectedKeys.Item("gridGD").ItemKey, flagOpenMode)
                                    Case ""
                                    Case Else
                                End Select
                                flagCanClose = True
                            Else
                                XtraMessageBox.Show("General department not updated.", "", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                            End If
                    End Select
                End With
                ' Closing happens only after a successful save. FormClosing then sees flagCanClose
                ' True and shows the update splash.
                If flagCanClose = True Then
                    Me.Close()
                End If
            Else
                ' Failed validation keeps the dialog open with focus on the offending field.
                flagCanClose = False
            End If
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub
End Class
