' Lets the user create, edit or view one consumable group (number, title and remarks) held in a
' clsPOConsumableGroup passed in by the caller. The constructor stores that object and the open
' mode. Load scales fonts for the screen DPI, copies the object's values into the text boxes and
' sets which boxes are read-only for that mode. On OK, the error texts left by the Validating
' handlers are checked, the boxes are copied back into the same object, and UpdateNew or
' UpdateEdit is called. On success the manager's selected key is set and the owner form is
' refreshed. flagCanClose then decides in FormClosing whether the update splash is shown.
Imports DevExpress.XtraEditors

Public Class dlgConsumableGroupNewEdit
    ' Loading flags to prevent running more routines before finishing loading the form
    Private flagLoadingData As Boolean = False
    ''' <summary>
    ''' Set True by OK before closing and left False by Cancel. FormClosing reads it to choose
    ''' whether the splash is shown, and FormClosed finally overwrites it with the ManageFrame
    ''' result.
    ''' </summary>
    Public flagCanClose As Boolean = False

    ''' <summary>
    ''' Expected values are "New", "Edit" or "View". It drives the read-only states, the window
    ''' title, the save call on OK and the closing behaviour.
    ''' </summary>
    Public flagOpenMode As String
    Private VesselsConnectionString As String = ""
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' This is the caller's own object: the form reads it on Load and writes the edited values back
    ''' into it on OK, so the caller sees the changes in the same instance.
    ''' </summary>
    Dim ConsumableGroupEdited As clsPOConsumableGroup

    Public Sub New(ByRef relConsumableGroupEdited As clsPOConsumableGroup, relVesselsConnectionString As String, relOpenMode As String, relOpenFrom As String)

        flagLoadingData = True
        InitializeComponent()
        flagCanClose = False
        VesselsConnectionString = relVesselsConnectionString
        ConsumableGroupEdited = relConsumableGroupEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

        ' *** Set spell checker to default language ***
        ' ********************************************
        Select Case frmZALVINIA.ZALVINIA.SystemLanguage
            Case "Polish"
                Dim MyCultureInfo As New System.Globalization.CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = MyCultureInfo
            Case "English"
                Dim MyCultureInfo As New System.Globalization.CultureInfo("en-US")
                SpellCheckerPOL.Culture = MyCultureInfo
        End Select
    End Sub

    Private Sub dlgConsumableGroupNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' *** Get form resolution ***
        ' ***************************
        Dim formGraphics As System.Drawing.Graphics = Me.CreateGraphics()
        ' At 96 DPI the fonts are kept as designed and only the group number box is made bold.
        If (formGraphics.DpiX = 96) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.txtConsumableGroupNumber.Font = New System.Drawing.Font(Me.txtConsumableGroupNumber.Font.FontFamily, Me.txtConsumableGroupNumber.Font.Size, FontStyle.Bold)
        Else
            ' *** Set font size for form resolution ***
            ' *****************************************
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New System.Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            Me.txtConsumableGroupNumber.Font = New System.Drawing.Font(Me.txtConsumableGroupNumber.Font.FontFamily, Me.txtConsumableGroupNumber.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)

            Me.txtConsumableGroupTitle.Font = New System.Drawing.Font(Me.txtConsumableGroupTitle.Font.FontFamily, Me.txtConsumableGroupTitle.Font.Size * 100 / formGraphics.DpiX)
            Me.txtRemarks.Font = New System.Drawing.Font(Me.txtRemarks.Font.FontFamily, Me.txtRemarks.Font.Size * 100 / formGraphics.DpiX)

            Me.LabelControl1.Font = New System.Drawing.Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl2.Font = New System.Drawing.Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl3.Font = New System.Drawing.Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / formGraphics.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was created only to read DpiX and is disposed once the fonts are
        ' set.
        formGraphics.Dispose()

        ' Set current form size for DPI
        ' *****************************
        GetFormSize(Me, True)

        ' Controls are filled before procSetUpButtons, so the title and read-only states built
        ' there apply to the loaded values. flagLoadingData is cleared only after both have run.
        procGetConsumableGroupData()
        procSetUpButtons()
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Repaints the main form whenever this dialog loses activation.
    ''' </summary>
    Private Sub dlgConsumableGroupNewEdit_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    Private Sub dlgConsumableGroupNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form size is saved before ManageFrame is told the dialog closed, and the ManageFrame
        ' result replaces flagCanClose.
        SaveFormSize(Me, Nothing)
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "CONGDLG", 1, flagOpenMode)
    End Sub

    Private Sub dlgConsumableGroupNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' In View mode the close goes ahead with no splash, whatever flagCanClose holds.
        If flagOpenMode = "View" Then

            ' Called from within the Element editing/creating form
            ' ****************************************************
        Else
            ' False means the close did not come through a successful OK, for example Cancel or
            ' the window's close box, so it is allowed without the splash. True means OK set it,
            ' so the update splash is shown modally before closing.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub

    Private Sub procGetConsumableGroupData()
        ' ************************************************************
        ' * Code fills controls with values from dataset parameters
        ' ************************************************************

        With ConsumableGroupEdited
            ' Assigns the object's values straight to the editors, with no conversion or check
            ' here.
            Me.txtConsumableGroupNumber.Text = .GroupNumber
            Me.txtConsumableGroupTitle.Text = .GroupTitle
            Me.txtRemarks.Text = .Remarks
        End With
    End Sub

    Private Sub procSetUpButtons()
        ' ***********************************************************
        ' * Set button state depending on the form opening mode
        ' ***********************************************************

        Me.Text = "Consumable group: " & ConsumableGroupEdited.GroupNumber & " - [" & flagOpenMode & "]"

        ' All three boxes are first made editable, so any mode other than the three handled below
        ' leaves every field editable.
        Me.txtConsumableGroupNumber.Properties.ReadOnly = False
        Me.txtConsumableGroupTitle.Properties.ReadOnly = False
        Me.txtRemarks.Properties.ReadOnly = False

        Select Case flagOpenMode

            Case "New"
                Me.txtConsumableGroupNumber.Properties.ReadOnly = False
                Me.txtConsumableGroupTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "Edit"
                ' In Edit mode only the title and remarks can change; the number stays as loaded.
                Me.txtConsumableGroupNumber.Properties.ReadOnly = True
                Me.txtConsumableGroupTitle.Properties.ReadOnly = False
                Me.txtRemarks.Properties.ReadOnly = False

            Case "View"
                Me.txtConsumableGroupNumber.Properties.ReadOnly = True
                Me.txtConsumableGroupTitle.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True

        End Select
    End Sub

#Region "DevExpress Validating events"
    ''' <summary>
    ''' Reads the text the Validating handlers left in provErrEntry. A non-empty error text, whose
    ''' Length is converted to True, shows the message, puts focus back on the control and returns
    ''' True.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        ' *********************************************************************
        ' * Function checks if validation of certain field are valid
        ' *********************************************************************

        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The outcome reaches funIsInvalidField only through the error text set on provErrEntry,
    ''' because cancel_event is a ByVal copy used inside this procedure. For example, an empty title
    ''' sets the empty-field error, and any text clears it.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' *************************************************************************
        ' * Control validation procedure - if it is completed or not
        ' *************************************************************************

        ' *** Validation if string is not empty ***
        ' *****************************************
        If myTextBox.Text.Length = 0 Then
            cancel_event = True
        End If
        If cancel_event Then
            ' ** Error highlight ***
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            ' *** No error highlight ***
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' The text must pass IsNumeric and then convert to a Single above zero. For example, "12"
    ''' clears the error, while "0", "-3" or "abc" set it.
    ''' </summary>
    Private Sub procValidateTxtNumericPlusDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)
        ' ***************************************************************
        ' * Control validation procedure for numeric fields
        ' ***************************************************************

        ' *** Validataion for numeric or negative vslues ***
        ' **************************************************
        If Not IsNumeric(myTextBox.Text) Then
            cancel_event = True
        Else
            If CType(myTextBox.Text, Single) <= 0 Then
                cancel_event = True
            End If
        End If
        If cancel_event Then
            ' *** Error highlight ***
            provErrEntry.SetError(myTextBox, "Numeric values above 0 only !")
        Else
            ' *** No error highlight ***
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub

    Private Sub txtConsumableGroupTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtConsumableGroupTitle.Validating
        ' *** Validation if string is not empty ***
        ' *****************************************
        Call procValidateTxtNoEmptyDX(txtConsumableGroupTitle, e.Cancel)
    End Sub

    ''' <summary>
    ''' Only digits and control characters such as Backspace get through; every other key is
    ''' swallowed by setting Handled. Text that arrives another way, such as by pasting, is still
    ''' checked in Validating.
    ''' </summary>
    Private Sub txtConsumableGroupNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConsumableGroupNumber.KeyPress
        ' *** Validataion for numeric or negative vslues ***
        ' **************************************************
        If Char.IsControl(e.KeyChar) = False And Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtConsumableGroupNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtConsumableGroupNumber.Validating
        ' *** Validataion for numeric or negative vslues ***
        ' **************************************************
        Call procValidateTxtNumericPlusDX(txtConsumableGroupNumber, e.Cancel)
    End Sub
#End Region

    ''' <summary>
    ''' Moving focus into a field and then to btnHelp makes the field lose focus, which raises its
    ''' Validating event and refreshes its error text before funIsInvalidField reads it. The number
    ''' is checked before the title, and the first invalid field stops the check with False.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        ' ************************************************
        ' * Validating Controls
        ' ************************************************

        Me.txtConsumableGroupNumber.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtConsumableGroupNumber) Then Return False

        Me.txtConsumableGroupTitle.Focus()
        Me.btnHelp.Focus()
        If funIsInvalidField(Me.txtConsumableGroupTitle) Then Return False

        Return True
    End Function

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim frmHelpReference As frmHelp
        Dim Language As String
        ' HelpFilesViewer chooses between the built-in help form and handing the page to
        ' Process.Start; any other value does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' *** Open the Help form ***
                ' **************************
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    frmHelpReference = New frmHelp
                    frmHelpReference.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelpReference.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' *** Check if Internet connection is on and the web page reachable ***
                            ' **********************************************************************
                            If Not frmZALVINIA.ZALVINIA.TestInternetConnection() Then
                                frmHelpReference.HelpFilesLocation = "Local server"
                            Else
                                frmHelpReference.HelpFilesLocation = "On-line"
                            End If
                            ' *** Set proper help file ***
                            ' ****************************
                            Language = frmZALVINIA.ZALVINIA.HelpLanguage
                            ' Only English and Polish map to a help file; any other HelpLanguage
                            ' leaves HelpFile unset before Show.
                            Select Case Language
                                Case "English"
                                    frmHelpReference.HelpFile = "7300_ConsumablesGrpupsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpReference.HelpFile = "7300_ConsumablesGrpupsNewEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            frmHelpReference.HelpFilesLocation = "Local server"
                            Language = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case Language
                                Case "English"
                                    frmHelpReference.HelpFile = "7300_ConsumablesGrpupsNewEditDelete.html"
                                Case "Polish"
                                    frmHelpReference.HelpFile = "7300_ConsumablesGrpupsNewEditDeletePOL.html"
                            End Select
                    End Select
                    ' *** Load Help file ***
                    ' **********************
                    frmHelpReference.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                ' *** Call the help through an internet browser ***
                ' *************************************************
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    ' In browser mode there is no connection test and no ManageFrame check. The
                    ' page or local file goes straight to Process.Start, and an unknown language
                    ' starts nothing.
                    Case "On-line"
                        Language = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case Language
                            Case "English"
                                Call System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "7300_ConsumablesGrpupsNewEditDelete.html")
                            Case "Polish"
                                Call System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "7300_ConsumablesGrpupsNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Language = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case Language
                            Case "English"
                                ' The local path is HelpDirectoryLocal with the file name appended
                                ' directly, so the directory value has to carry its own trailing
                                ' separator.
                                Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7300_ConsumablesGrpupsNewEditDelete.html")
                            Case "Polish"
                                Call System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "7300_ConsumablesGrpupsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Closing here leaves flagCanClose False, so FormClosing lets the form close without the
        ' splash, and nothing is written to the group object.
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click

        ' View mode skips validation and saves nothing.
        If flagOpenMode = "View" Then
            flagCanClose = True
            Me.Close()
            Exit Sub
        End If

        ' On invalid input the dialog stays open, with focus on the offending field.
        If funValidateControls() = False Then
            flagCanClose = False
            Exit Sub
        End If

        ' The editor texts are written into the caller's object before the save call, so they stay
        ' there even if the save reports failure.
        With ConsumableGroupEdited
            .GroupNumber = Me.txtConsumableGroupNumber.Text
            .GroupTitle = Me.txtConsumableGroupTitle.Text
            .Remarks = Me.txtRemarks.Text

            Select Case flagOpenMode
                Case "New"
                    ' Any result other than 1 is reported as a duplicate group number, and the
                    ' dialog still closes afterwards through the lines after the Select.
                    If .UpdateNew(False, "") <> 1 Then
                        XtraMessageBox.Show("Consumable group not added. Group number already exists", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' On success the new number becomes the selected key of the manager's
                        ' treelistCG. When the dialog was opened from the manager, its RefreshData
                        ' is given that key and the mode, and this cast needs the owner to be a
                        ' frmConsumableGroupsManager. An empty flagOpenFrom skips the refresh.
                        frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = .GroupNumber
                        Select Case flagOpenFrom
                            Case "ConsumableGroupsManager"
                                CType(Me.Owner, frmConsumableGroupsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey, flagOpenMode)
                            Case ""
                                ' Called from the search
                        End Select
                    End If
                Case "Edit"
                    ' Same flow as New, except that a result other than 1 only reports that the
                    ' group was not updated.
                    If .UpdateEdit(False, "") <> 1 Then
                        XtraMessageBox.Show("Consumable group not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey = ConsumableGroupEdited.GroupNumber
                        Select Case flagOpenFrom
                            Case "ConsumableGroupsManager"
                                CType(Me.Owner, frmConsumableGroupsManager).RefreshData(frmZALVINIA.ZALVINIA.Frames("ConsumableGroupsManager").ItemSelectedKeys("treelistCG").ItemKey, flagOpenMode)
                            Case ""
                                ' Called from the search
                        End Select
                    End If
            End Select
        End With

        ' Setting flagCanClose before Close makes FormClosing show the update splash.
        flagCanClose = True
        Me.Close()
    End Sub
End Class
