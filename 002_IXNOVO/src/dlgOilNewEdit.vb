''' <summary>
''' Lets the user create or edit one oil record held in OilEdited. Load scales fonts for non-96 DPI
''' screens and copies the oil's name, description and group into the controls. OK validates the
''' name and group, writes them back to OilEdited, and calls UpdateNew or UpdateEdit depending on
''' flagOpenMode. On success it points the owning vessel's oils manager list at the saved item and
''' closes; otherwise it reports the result code. flagCanClose decides whether closing shows the
''' update splash, and Load resets it to False.
''' </summary>
Public Class dlgOilNewEdit
    Public flagCanClose As Boolean = False
    Public flagOpenMode As String
    Public flagOwnerVesselIMONo As String
    Public flagRefreshRequired As Boolean
    Public OilEdited As New clsOil("")
    ''' <summary>
    ''' A close while flagCanClose is False (Cancel, or the window's close box) only sets the flag
    ''' and closes without the splash. After a successful OK, cbtOK_Click sets the flag to True
    ''' first, so that close shows SplashUpdated modally before the form goes.
    ''' </summary>
    Private Sub dlgOilNewEdit_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgOilNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim oGraphics As Graphics = Me.CreateGraphics()
        ' Fonts are scaled by 96 / DpiX to cancel system scaling. At 120 DPI a 9 pt font becomes 9
        ' * 96 / 120 = 7.2 pt. The header keeps its bold style because its font is rebuilt with
        ' FontStyle.Bold.
        If oGraphics.DpiX = 96 Then
            ' 96 DPI, also called 100 percent scaling.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' Non-100 percent scaling.
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 96 / oGraphics.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 96 / oGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 96 / oGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 96 / oGraphics.DpiX)
            Me.cmbOilGroups.Font = New Font(Me.cmbOilGroups.Font.FontFamily, Me.cmbOilGroups.Font.Size * 96 / oGraphics.DpiX)
            Me.txtOilName.Font = New Font(Me.txtOilName.Font.FontFamily, Me.txtOilName.Font.Size * 96 / oGraphics.DpiX)
            Me.txtOilDescription.Font = New Font(Me.txtOilDescription.Font.FontFamily, Me.txtOilDescription.Font.Size * 96 / oGraphics.DpiX)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object comes from CreateGraphics and is only needed to read DpiX, so it is
        ' released here once the fonts are set.
        oGraphics.Dispose()
        flagCanClose = False
        procRefreshData()
    End Sub

    ''' <summary>
    ''' Clears any error marks left from earlier validation, then loads the three text values from
    ''' OilEdited. It also puts the cursor in the name box.
    ''' </summary>
    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        cmbOilGroups.Text = ""
        With OilEdited
            txtOilName.Text = .OilName
            txtOilDescription.Text = .OilDescription
            cmbOilGroups.Text = .OilGroup
            txtOilName.Select()
        End With
    End Sub

    Private Sub txtOilName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtOilName.Validating
        procValidateTxtNoEmptyDX(txtOilName, e.Cancel)
    End Sub
    Private Sub cmbOilGroups_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbOilGroups.Validating
        procValidateCmbNoEmptyDX(cmbOilGroups, e.Cancel)
    End Sub

    ''' <summary>
    ''' An empty box gets the error text on provErrEntry and a filled box has its error cleared.
    ''' funIsInvalidField later reads that stored text. cancel_event arrives by value, so setting it
    ''' here changes only the local copy.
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
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As DevExpress.XtraEditors.ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' GetError returns text, and its Length converts to Boolean, so any non-empty error counts as
    ''' invalid. The message appends the error text to the prompt and moves focus back to the
    ''' failing control.
    ''' </summary>
    Public Function funIsInvalidField(ValidatedControl As Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    Private Function funValidateControls() As Boolean
        ' Focusing the control and then btnHelp makes the control lose focus, which raises its
        ' Validating handler. That sets or clears the error before funIsInvalidField reads it.
        ' This lets an untouched field be checked too.
        txtOilName.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtOilName) Then Return False
        cmbOilGroups.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbOilGroups) Then Return False
        Return True
    End Function
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' flagResult stays 0 when validation fails or flagOpenMode is neither "New" nor "Edit".
        ' The final Select then shows the "Database not updated" message.
        Dim flagResult As Integer = 0
        If funValidateControls() = True Then
            With OilEdited
                .OilName = txtOilName.Text
                .OilDescription = txtOilDescription.Text
                .OilGroup = cmbOilGroups.Text
                ' UpdateNew and UpdateEdit return 1 for success, and the final Select also handles
                ' 0, -1 and -2. Any result other than 1 shows the add or update message first,
                ' then the message for that code.
                Select Case flagOpenMode
                    Case "New"
                        .Refers = False
                        flagResult = .UpdateNew(False, "")
                        If flagResult = 1 Then
                            ' The frame is looked up by the vessel number plus "OilsManager".
                            ' Setting its "lstOils" key to the item's ItemStamp, and MustRefresh
                            ' to True, tells that manager which row to select once it reloads.
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").MustRefresh = True
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Oil not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").MustRefresh = False
                        End If
                    Case "Edit"
                        flagResult = .UpdateEdit(False, "")
                        If flagResult = 1 Then
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").MustRefresh = True
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Oil not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "OilsManager").ItemSelectedKeys("lstOils").MustRefresh = False
                        End If
                End Select
            End With
        End If
        Select Case flagResult
            Case 1
                ' flagCanClose is set before Close so that FormClosing takes the splash branch.
                flagCanClose = True
                Me.Close()
            Case 0
                DevExpress.XtraEditors.XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1
                DevExpress.XtraEditors.XtraMessageBox.Show("Oil with specified name already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2
                DevExpress.XtraEditors.XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' With no refresh required the dialog only closes. Otherwise it closes and then asks the
        ' owner to reload, which needs Owner to be a frmOilsManager or the CType fails.
        If flagRefreshRequired = False Then Me.Close() : Exit Sub
        Me.Close()
        CType(Me.Owner, frmOilsManager).procRefreshData()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' HelpFilesViewer decides between the in-app help window and the system web browser.
        ' HelpFilesLocation and HelpLanguage then choose where the page comes from and which file
        ' to use. A language other than English or Polish leaves the help file unset, or opens
        ' nothing in the browser.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame is asked to open a "Help" frame first. When it refuses, the user is
                ' told no more windows can open.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim frmHelpHelpViewer As New frmHelp
                    frmHelpHelpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpHelpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection fails, so the viewer still gets a usable
                            ' location.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                frmHelpHelpViewer.HelpFilesLocation = "Local server"
                            Else
                                frmHelpHelpViewer.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : frmHelpHelpViewer.HelpFile = "3800_DailyReportsOilTypes.html"
                                Case "Polish" : frmHelpHelpViewer.HelpFile = "3800_DailyReportsOilTypesPOL.html"
                            End Select
                        Case "Local server"
                            frmHelpHelpViewer.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : frmHelpHelpViewer.HelpFile = "3800_DailyReportsOilTypes.html"
                                Case "Polish" : frmHelpHelpViewer.HelpFile = "3800_DailyReportsOilTypesPOL.html"
                            End Select
                    End Select
                    frmHelpHelpViewer.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            ' Process.Start hands the address to the system's default handler,
                            ' which normally opens a browser. The local branch does the same with
                            ' a path built from HelpDirectoryLocal.
                            Case "English" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3800_DailyReportsOilTypes.html")
                            Case "Polish" : System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3800_DailyReportsOilTypesPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3800_DailyReportsOilTypes.html")
                            Case "Polish" : System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3800_DailyReportsOilTypesPOL.html")
                        End Select
                End Select
        End Select
    End Sub


End Class
