' Edits one component type's title, description and report-required flag in a dialog that opens in
' "New", "Edit" or "View" mode. The constructor stores the edited object and mode, and Load
' rescales fonts, restores the saved size, copies the object's values into the controls and locks
' fields for the mode. OK validates the title, writes the controls back into the object and saves
' it, checking for a duplicate title only when adding. After a save, the grid key "gridCT" in the
' "ComponentTypesManager" frame is set to the object's ItemStamp, and the owning manager is
' refreshed. Closing saves the form size and reports the close through ManageFrame.
Imports DevExpress.XtraBars
Imports Microsoft.Win32
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class dlgComponentTypeNewEdit
    '----- flags
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Decides the FormClosing branch: False closes quietly, True shows SplashUpdated first. The OK
    ''' handler sets it True after a successful save.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Compared as exact strings. Any other value leaves every field editable, and OK then saves
    ''' nothing but still closes.
    ''' </summary>
    Public flagOpenMode As String '- condition, either New, Edit or View, taken from clicked button on Ribbon
    '----- /flags

    Dim VesselsConnectionString As String = ""

    ''' <summary>
    ''' Only "ComponentTypesManager" makes OK refresh the owner after a save; "" does nothing
    ''' further.
    ''' </summary>
    Public flagOpenFrom As String = "" '- form, form that invokes this dialogue

    ''' <summary>
    ''' OK writes the edited values into this object, and its UpdateNew or UpdateEdit performs the
    ''' save.
    ''' </summary>
    Dim ComponentTypeEdited As clsMAComponentType

    ''' <summary>
    ''' The caller must pass one of the mode strings above. The object must already hold the values
    ''' shown in a new or existing type.
    ''' </summary>
    Public Sub New(ByRef relComponentTypeEdited As clsMAComponentType, ByVal relVesselsConnectionString As String, ByVal relOpenMode As String, ByVal relOpenFrom As String)
        flagLoadingData = True
        InitializeComponent()
        '----- loading: from
        flagCanClose = False
        ' Store every argument before Load runs, because Load reads ComponentTypeEdited and
        ' flagOpenMode.
        VesselsConnectionString = relVesselsConnectionString
        ComponentTypeEdited = relComponentTypeEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        '----- SpellChecker
        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
            ' Only "Polish" and "English" set the spell checker culture; any other language keeps
            ' the designer's culture.
            Case "Polish"
                Dim Culture = New Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = Culture
            Case "English"
                Dim Culture = New Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = Culture
        End Select

    End Sub

    Private Sub dlgComponentTypeNewEdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Scales fonts by 100/DpiX. For example, at 120 DPI a 9 pt font becomes 9 × 100 / 120 =
        ' 7.5 pt. At exactly 96 DPI, sizes stay as designed.
        Dim graphics As Graphics = Me.CreateGraphics
        If graphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Each control's own font is rescaled because a control that sets its font explicitly
            ' does not take the form's new font.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / graphics.DpiX)
            ' The header keeps its bold style, which the constructor would otherwise drop.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / graphics.DpiX, FontStyle.Bold)

            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / graphics.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / graphics.DpiX)

            txtComponentTypeTitle.Font = New Font(txtComponentTypeTitle.Font.FontFamily, txtComponentTypeTitle.Font.Size * 100 / graphics.DpiX)
            txtRemarks.Font = New Font(txtRemarks.Font.FontFamily, txtRemarks.Font.Size * 100 / graphics.DpiX)
            chkIsReportReqired.Font = New Font(chkIsReportReqired.Font.FontFamily, chkIsReportReqired.Font.Size * 100 / graphics.DpiX)

            LabelControl1.Font = New Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / graphics.DpiX)
            LabelControl2.Font = New Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / graphics.DpiX)


            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics came from CreateGraphics, so it is released here once DPI is read.
        graphics.Dispose()

        '----- set form size
        Call GetFormSize(Me, True)

        '----- filling dialogue elements' content
        Call procGetGeneralDepartmentData()

        '----- setting form
        Call procSetUpButtons()

        '----- ending watch for the latest changes
        flagLoadingData = False

    End Sub

    Private Sub dlgComponentTypeNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Refreshes the main window whenever this dialog loses focus.
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgComponentTypeNewEdit_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '----- saving form size
        Call SaveFormSize(Me, Nothing)

        '----- deleting from frames
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "COMTDLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgComponentTypeNewEdit_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' In "View" mode this handler changes nothing, so the close always proceeds.
        If flagOpenMode <> "View" Then
            ' Every branch leaves e.Cancel False, so closing never stops here; the flag only
            ' decides whether SplashUpdated appears. Cancel reaches here with the flag False; a
            ' successful OK reaches here with it True.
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
    ''' Copies the three stored values into the controls. In "New" mode these are whatever the
    ''' caller put in the object.
    ''' </summary>
    Private Sub procGetGeneralDepartmentData()
        With ComponentTypeEdited
            txtComponentTypeTitle.Text = .ComponentTypeTitle
            txtRemarks.Text = .ComponentTypeDescription
            chkIsReportReqired.Checked = .IsReportRequired
        End With
    End Sub

    Private Sub procSetUpButtons()

        ' Builds a caption such as "Component type: Pump - [Edit]" from the stored title, not the
        ' text box.
        Me.Text = "Component type: " & ComponentTypeEdited.ComponentTypeTitle & " - [" & flagOpenMode & "]"

        ' Every field is made editable first, so a mode outside the three below still leaves them
        ' editable.
        txtComponentTypeTitle.Properties.ReadOnly = False
        txtRemarks.Properties.ReadOnly = False
        chkIsReportReqired.Properties.ReadOnly = False

        Select Case flagOpenMode

            Case "New"
                txtComponentTypeTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
                chkIsReportReqired.Properties.ReadOnly = False

            Case "Edit"
                ' The title is locked when editing, so the title an Edit saves is the one loaded
                ' in procGetGeneralDepartmentData.
                txtComponentTypeTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = False
                chkIsReportReqired.Properties.ReadOnly = False

            Case "View"
                txtComponentTypeTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
                chkIsReportReqired.Properties.ReadOnly = True
        End Select
    End Sub

    ''' <summary>
    ''' Reads the error text that procValidateTxtNoEmptyDX left on the control. Any non-empty text
    ''' shows it in a message, moves focus back to the control and returns True.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length > 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            funIsInvalidField = True
        Else
            funIsInvalidField = False
        End If
    End Function

    ''' <summary>
    ''' Empty text records "Empty field not alowed !" on the error provider; non-empty text clears
    ''' it. For example, a title of "" leaves an error that funIsInvalidField then reports.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As Global.DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtComponentTypeTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtComponentTypeTitle.Validating
        procValidateTxtNoEmptyDX(Me.txtComponentTypeTitle, e.Cancel)
    End Sub

    ''' <summary>
    ''' Focuses the title box and then the Help button, so leaving the title box raises its
    ''' Validating event and refreshes the error text before it is checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean

        '----- Manage focus
        txtComponentTypeTitle.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtComponentTypeTitle) = True Then
            funValidateControls = False
        Else
            funValidateControls = True
        End If

    End Function

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        ' Where help opens depends on HelpFilesViewer, then HelpFilesLocation, then HelpLanguage.
        ' The Polish page name adds "POL" before the extension.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' frmHelp opens only if ManageFrame accepts another "Help" frame; otherwise the
                ' user is told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp1 As New frmHelp
                    frmHelp1.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp1.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Falls back to local files when TestInternetConnection returns False.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                frmHelp1.HelpFilesLocation = "Local server"
                            Else
                                frmHelp1.HelpFilesLocation = "On-line"
                            End If
                            ' A language other than English or Polish leaves HelpFile unset, but
                            ' frmHelp still opens.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp1.HelpFile = "8300_ComponentTypesNewEditDelete.html"
                                Case "Polish"
                                    frmHelp1.HelpFile = "8300_ComponentTypesNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelp1.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp1.HelpFile = "8300_ComponentTypesNewEditDelete.html"
                                Case "Polish"
                                    frmHelp1.HelpFile = "8300_ComponentTypesNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelp1.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8300_ComponentTypesNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/8300_ComponentTypesNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The file name is appended directly, so HelpDirectoryLocal must
                                ' already end with a path separator.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8300_ComponentTypesNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "8300_ComponentTypesNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As System.Object, e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As System.Object, e As System.EventArgs) Handles cbtOK.Click
        ' In "View" mode nothing is validated or saved; OK just closes.
        If flagOpenMode <> "View" Then
            ' If the title check fails, flagCanClose is cleared and the dialog stays open for
            ' correction.
            If funValidateControls() Then

                '----- set parameters
                With ComponentTypeEdited
                    .ComponentTypeTitle = txtComponentTypeTitle.Text
                    .ComponentTypeDescription = txtRemarks.Text
                    .IsReportRequired = chkIsReportReqired.Checked

                    Select Case flagOpenMode
                        Case "New"
                            ' Only a new type is checked against existing titles, using the
                            ' object's own connection string.
                            Dim ComponentTypeExists As Boolean = .IsComponentType(.ComponentTypeTitle, .VesselsConnectionString)
                            If Not ComponentTypeExists Then
                                ' A return of 1 is treated as success; any other value shows a
                                ' message and leaves the dialog open.
                                If .UpdateNew(False, "") = 1 Then
                                    ' Stores the saved object's ItemStamp as the selected grid
                                    ' key, so the manager can reselect the row.
                                    frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys.Item("gridCT").ItemKey = .ItemStamp
                                    Select Case flagOpenFrom
                                        Case "ComponentTypesManager"
                                            ' DirectCast requires the Owner to be a
                                            ' frmComponentTypesManager whenever flagOpenFrom is
                                            ' "ComponentTypesManager".
                                            Dim ufrm As frmComponentTypesManager = DirectCast(Me.Owner, frmComponentTypesManager)
                                            ufrm.RefreshData(frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys.Item("gridCT").ItemKey, flagOpenMode)
                                        Case ""

                                    End Select
                                    flagCanClose = True
                                Else
                                    XtraMessageBox.Show("Component type not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                XtraMessageBox.Show("Component type already exists.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                flagCanClose = False
                            End If
                        Case "Edit"
                            ' Edit skips the duplicate check, since the title cannot change in
                            ' this mode.
                            If .UpdateEdit(False, "") = 1 Then
                                frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys.Item("gridCT").ItemKey = .ItemStamp
                                Select Case flagOpenFrom
                                    Case "ComponentTypesManager"
                                        Dim ufrm As frmComponentTypesManager = DirectCast(Me.Owner, frmComponentTypesManager)
                                        ufrm.RefreshData(frmZALVINIA.ZALVINIA.Frames("ComponentTypesManager").ItemSelectedKeys.Item("gridCT").ItemKey, flagOpenMode)
                                    Case ""

                                End Select
                                flagCanClose = True
                            Else
                                XtraMessageBox.Show("Component type not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If

                    End Select
                End With

                ' Closes only after a successful save. FormClosing then sees flagCanClose True and
                ' shows SplashUpdated.
                If flagCanClose Then Me.Close()
            Else
                flagCanClose = False
            End If
        Else
            flagCanClose = True
            Me.Close()
        End If
    End Sub

End Class
