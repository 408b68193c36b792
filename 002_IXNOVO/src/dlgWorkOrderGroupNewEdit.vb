' Lets the user create, edit or view one work order group's title and remarks. It works on a group
' object passed in by reference, together with the vessel whose connection string and item stamp
' it uses. The constructor stores the object, the open mode and the caller name. Load fills the
' two text boxes and locks them in View mode. OK validates the title, copies the text back into
' the object and stores it as new or edited, then marks its key as selected in the managing frame
' and refreshes the owning manager form. flagCanClose links OK with FormClosing and decides
' whether the updated splash appears as the dialog closes.
Imports DevExpress.XtraEditors

Public Class dlgWorkOrderGroupNewEdit

#Region "Form controlling variables"
    ''' <summary>
    ''' True from the constructor until Load has filled the controls and set up the buttons.
    ''' </summary>
    Private flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Holds "New", "Edit" or "View" as tested by the Select Case blocks. It also appears in the
    ''' caption and is passed to the main window on close and to the manager's RefreshData.
    ''' </summary>
    Public flagOpenMode As String

    Private Vessel As clsVessel

    ''' <summary>
    ''' Name of the form that opened the dialog. Only "WorkOrderGroupsManager" triggers a refresh of
    ''' the owner after storing, and the empty string does nothing.
    ''' </summary>
    Public flagOpenFrom As String = ""
#End Region


#Region "WorkOrder Group variables"
    ''' <summary>
    ''' The caller's group object. Because it arrives ByRef, values written on OK are seen by the
    ''' caller even when storing is refused afterwards.
    ''' </summary>
    Private WorkOrderGroupEdited As clsWOWorkOrderGroup
#End Region


#Region "User events"

    ''' <summary>
    ''' Only stores its arguments, because the controls are filled later in Load. Vessel must not be
    ''' Nothing, since its DBLanguage is read here.
    ''' </summary>
    Public Sub New(ByRef relWorkOrderGroupEdited As clsWOWorkOrderGroup, ByVal relVessel As clsVessel, _
                   ByVal relOpenMode As String, ByVal relOpenFrom As String)

        flagLoadingData = True

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        flagCanClose = False

        ' Operating suv-system
        Vessel = relVessel

        ' WorkOrder Group information
        '------------------------
        WorkOrderGroupEdited = relWorkOrderGroupEdited
        flagOpenMode = relOpenMode
        '------------------------

        flagOpenFrom = relOpenFrom

        ' Seting spell-checker
        Select Case Vessel.VesselStatus.DBLanguage
            ' Only Polish and English change the spell checker culture; any other DBLanguage keeps
            ' the designer's culture.
            Case "Polish"
                SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("pl-PL")
            Case "English"
                SpellCheckerPOL.Culture = New System.Globalization.CultureInfo("en-US")

        End Select


    End Sub

    Private Sub dlgWorkOrderGroupNewEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Setting form attributes
        Dim PageGraphics As System.Drawing.Graphics = Me.CreateGraphics
        ' At 96 DPI only the border style is set. At any other DPI each listed font is rescaled by
        ' 100 divided by DpiX, so a 9 point font at 120 DPI becomes 9 * 100 / 120 = 7.5 points.
        If PageGraphics.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / PageGraphics.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / PageGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / PageGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / PageGraphics.DpiX)
            Me.txtWorkOrderGroupTitle.Font = New Font(Me.txtWorkOrderGroupTitle.Font.FontFamily, Me.txtWorkOrderGroupTitle.Font.Size * 100 / PageGraphics.DpiX)
            Me.txtRemarks.Font = New Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / PageGraphics.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The graphics object is needed only to read DpiX, so it is released before the saved size
        ' is applied.
        PageGraphics.Dispose()

        ' Get saved from size
        GetFormSize(Me, True)

        ' Get the object data
        procGetWorkOrderGroupData()

        ' Set buttons
        procSetUpButtons()

        ' End of Loading data
        flagLoadingData = False

    End Sub

    Private Sub dlgWorkOrderGroupNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        ' Moving on main window menu
        frmZALVINIA.Refresh()

    End Sub

    ''' <summary>
    ''' Saves the size and reports the close to the main window under the key "WOGDLG" plus the
    ''' vessel's item stamp, passing the open mode along.
    ''' </summary>
    Private Sub dlgWorkOrderGroupNewEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Saving actual form size
        SaveFormSize(Me, Nothing)

        ' Reporting do Zalvinia
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "WOGDLG" & Vessel.ItemStamp, 2, flagOpenMode)

    End Sub

    ''' <summary>
    ''' In View mode closing is never intercepted. Otherwise flagCanClose tells the routes apart.
    ''' Cancel or the window's close box arrive with it False, so it is set True and the form closes
    ''' without a message. A successful OK sets it True before closing, so the updated splash is
    ''' shown first. Neither path cancels the close.
    ''' </summary>
    Private Sub dlgWorkOrderGroupNewEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If flagOpenMode = "View" Then
            Exit Sub
        End If

        If flagCanClose = False Then

            flagCanClose = True
            e.Cancel = False
        Else

            ' Show the updated message for 1 sec
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False

        End If

    End Sub

#End Region


#Region "User defined functions"
    ''' <summary>
    ''' Copies title and remarks from the object into the text boxes. Load calls it before
    ''' procSetUpButtons, which reads the same title for the caption.
    ''' </summary>
    Private Sub procGetWorkOrderGroupData()
        ' Operating vessel data
        '------------------------
        With WorkOrderGroupEdited

            ' General
            txtWorkOrderGroupTitle.Text = .GroupTitle
            txtRemarks.Text = .Remarks

        End With
        '------------------------

    End Sub

    Private Sub procSetUpButtons()

        ' For example, a group titled Deck opened in Edit mode gives the caption "Work order
        ' group: Deck - [Edit]".
        Me.Text = "Work order group" & ": " & WorkOrderGroupEdited.GroupTitle & " - " & "[" & flagOpenMode & "]"

        ' Setting the control buttons 
        txtWorkOrderGroupTitle.Properties.ReadOnly = False
        ' Both boxes are reset to editable first, so any open mode other than View, including an
        ' unexpected one, leaves them editable.
        txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode

            Case "New"
                '------------------------
                txtWorkOrderGroupTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
                '------------------------

            Case "Edit"
                '------------------------
                txtWorkOrderGroupTitle.Properties.ReadOnly = False
                txtRemarks.Properties.ReadOnly = False
                '------------------------

            Case "View"
                '------------------------
                txtWorkOrderGroupTitle.Properties.ReadOnly = True
                txtRemarks.Properties.ReadOnly = True
                '------------------------

        End Select

    End Sub

    ''' <summary>
    ''' Reads the message the error provider holds for the control. A non-empty message is shown
    ''' after the fixed header, focus returns to the control and True is returned. It does no
    ''' checking itself, so the control's Validating handler must have run first.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        Const cErrorMessage As String = "Improper data entry !" ' Error message header; details appended based on the specific error.

        ' The string length serves as the condition: zero converts to False and any other length
        ' to True.
        If provErrEntry.GetError(ValidatedControl).Length Then

            XtraMessageBox.Show(cErrorMessage & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ValidatedControl.Focus()

            Return True

        Else

            Return False

        End If

    End Function

    ''' <summary>
    ''' Sets or clears the error provider message for a DevExpress text box, and zero-length text
    ''' forces the error. cancel_event is received ByVal, so changing it here affects only which
    ''' message is set, not the caller's event argument.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)

        If myTextBox.Text.Length = 0 Then

            cancel_event = True
        End If

        ' Cancel the event and select the incorrect field.
        If cancel_event Then
            ' Set incorrect field and error message.
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' Setting correct data
            provErrEntry.SetError(myTextBox, "")
        End If

    End Sub

    Private Sub txtWorkOrderGroupTitle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWorkOrderGroupTitle.Validating
        ' Focus may still leave the title box; the stored provider message is what later stops OK
        ' through funIsInvalidField.
        Call procValidateTxtNoEmptyDX(txtWorkOrderGroupTitle, e.Cancel)
    End Sub

    Private Function funValidateControls() As Boolean

        ' Focusing the title box and then the help button moves focus off the title. That raises
        ' its Validating event and refreshes the provider message before it is read below. Only
        ' the title is checked, so remarks may be empty.
        txtWorkOrderGroupTitle.Focus()
        btnHelp.Focus()

        If funIsInvalidField(txtWorkOrderGroupTitle) Then Return False

        Return True

    End Function

#End Region 'Done


#Region "Main form command buttons"

    ''' <summary>
    ''' First chooses between the in-app help viewer and the system's default handler, then between
    ''' on-line and local files. English and Polish map to the same page, without and with the POL
    ''' suffix; any other HelpLanguage leaves the file unset or opens nothing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer

            Case "Help viewer"

                ' The main window decides whether another help window may open; when it refuses,
                ' only a notice is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then

                    Dim relHelp As New frmHelp
                    relHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    relHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                        Case "On-line"
                            ' On-line help falls back to the local server when the connection test
                            ' fails; the web browser branch makes no such test.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = True Then
                                relHelp.HelpFilesLocation = "On-line"
                            Else
                                relHelp.HelpFilesLocation = "Local server"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    '------------------------
                                    relHelp.HelpFile = "9150_WorkOrderGroupsNewEditDelete.html"
                                    '------------------------
                                Case "Polish"
                                    '------------------------
                                    relHelp.HelpFile = "9150_WorkOrderGroupsNewEditDeletePOL.html"
                                    '------------------------
                            End Select

                        Case "Local server"
                            relHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    '------------------------
                                    relHelp.HelpFile = "9150_WorkOrderGroupsNewEditDelete.html"
                                    '------------------------
                                Case "Polish"
                                    '------------------------
                                    relHelp.HelpFile = "9150_WorkOrderGroupsNewEditDeletePOL.html"
                                    '------------------------
                            End Select
                    End Select

                    relHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation

                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "9150_WorkOrderGroupsNewEditDelete.html")

                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "9150_WorkOrderGroupsNewEditDeletePOL.html")

                        End Select

                    ' Local pages are opened by appending the file name directly to
                    ' HelpDirectoryLocal, so that setting must already end in a path separator.
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                            Case "English"
                                '------------------------
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9150_WorkOrderGroupsNewEditDelete.html")
                                '------------------------

                            Case "Polish"
                                '------------------------
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9150_WorkOrderGroupsNewEditDeletePOL.html")
                                '------------------------
                        End Select

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Closes with flagCanClose still False, so FormClosing lets the form go without the updated
    ''' message and nothing is stored.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click

        ' Closing form
        Me.Close()

    End Sub

    Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click

        ' View mode stores nothing, and FormClosing also skips its checks in this mode.
        If flagOpenMode = "View" Then

            flagCanClose = True
            Me.Close()
            Exit Sub

        End If

        ' ---------------------
        ' Checking data validity 
        ' ---------------------
        If funValidateControls() = False Then

            ' Keeps the dialog open; funIsInvalidField has already returned focus to the title
            ' box.
            flagCanClose = False
            Exit Sub

        End If

        ' The typed text is written into the object before the mode check, so the existence test
        ' and the store below use the new title.
        With WorkOrderGroupEdited

            ' Getting OK'ed values
            '------------------------
            ' General
            .GroupTitle = txtWorkOrderGroupTitle.Text
            .Remarks = txtRemarks.Text
            '------------------------

            Select Case flagOpenMode

                ' A new group is stored only when no group with the same title is found through
                ' the vessel's connection string. Only a return value of 1 from UpdateNew counts
                ' as success, and either refusal shows a notice and leaves the dialog open.
                Case "New"
                    ' Checking if the new WorkOrder Group already exists. 
                    '---------------------------------------------------------------------------------------------------
                    If .IsWorkOrderGroup(.GroupTitle, Vessel.DatabaseConnectionString) = False Then

                        ' Storing the record
                        If .UpdateNew(False, "") = 1 Then

                            ' Selecting new record
                            frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey = .ItemStamp

                            ' Getting selected
                            Select Case flagOpenFrom
                                ' After storing, the item stamp becomes the selected key of the
                                ' gridWOG grid in the vessel's WOGMAN frame. The owner, cast to
                                ' frmWorkOrderGroupsManager, is then refreshed with that key and
                                ' the mode.
                                Case "WorkOrderGroupsManager"
                                    CType(Me.Owner, frmWorkOrderGroupsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey, flagOpenMode)
                                Case ""
                            End Select

                        Else
                            XtraMessageBox.Show("Work order group not added. Work order group already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                    Else
                        ' The record already exists
                        XtraMessageBox.Show("Work order group already exists.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    '---------------------------------------------------------------------------------------------------


                Case "Edit"
                    ' When storing the records
                    '---------------------------------------------------------------------------------------------------
                    If .UpdateEdit(False, "") <> 1 Then
                        ' Edit skips the title existence check, and any UpdateEdit result other
                        ' than 1 keeps the dialog open.
                        XtraMessageBox.Show("Work order group not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        ' Selecting new record
                        frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey = .ItemStamp

                        ' Getting selected
                        Select Case flagOpenFrom
                            ' Same selection and owner refresh as for a new group, keyed by the
                            ' existing item stamp.
                            Case "WorkOrderGroupsManager"
                                CType(Me.Owner, frmWorkOrderGroupsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("WOGMAN" & Vessel.ItemStamp).ItemSelectedKeys("gridWOG").ItemKey, flagOpenMode)
                            Case ""
                        End Select
                    End If
                    '---------------------------------------------------------------------------------------------------

            End Select


        End With

        ' Reached only after a New or Edit store that returned 1; the dialog then closes with the
        ' updated message.
        flagCanClose = True

        ' Closing form
        Me.Close()

    End Sub

#End Region


End Class
