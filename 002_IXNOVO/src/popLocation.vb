''' <summary>
''' A popup form that shows one vessel location record in four editor fields and lets it be created,
''' edited or only viewed. The constructor stores the record, the vessel, the open mode, the caller
''' tag and a screen position. Load then scales fonts for the screen DPI, places the window, fills
''' the department and position combos through the vessel's connection string, copies the record
''' into the fields and locks or unlocks them by mode. Title validation records an empty value on
''' the error provider, which funIsInvalidField can read to warn the user and refocus the field.
''' </summary>
Public Class popLocation

    ''' <summary>
    ''' True from construction until Load has finished filling the controls.
    ''' </summary>
    Dim flagLoadingData As Boolean = False
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Mode text compared against "New", "Edit" and "View", and also shown in the window caption.
    ''' </summary>
    Public flagOpenMode As String
    Private Vessel As clsVessel
    Public flagOpenFrom As String = ""

    ''' <summary>
    ''' Screen coordinates from the constructor, applied in Load once the window has its final size.
    ''' </summary>
    Private X, Y As Integer
    ''' <summary>
    ''' Record whose fields are copied into the controls and used in the caption; nothing in this
    ''' form writes back to it.
    ''' </summary>
    Private LocationEdited As clsMALocation

    Public Sub New(ByRef relLocationEdited As clsMALocation,
                   ByVal relVessel As clsVessel,
                   ByVal relOpenMode As String,
                   ByVal relOpenFrom As String,
                   ByVal nX As Integer,
                   ByVal nY As Integer)

        flagLoadingData = True

        InitializeComponent()

        Me.X = nX
        Me.Y = nY

        flagCanClose = False

        Vessel = relVessel

        LocationEdited = relLocationEdited
        flagOpenMode = relOpenMode
        flagOpenFrom = relOpenFrom

    End Sub


    Private Sub popLocation_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' A Graphics object is created only to read the horizontal DPI, and it is disposed once
        ' the fonts are set.
        Dim currentGraphics As Graphics = Me.CreateGraphics

        If currentGraphics.DpiX = 96 Then

            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow

        Else

            ' CASO DPI diverso da 100%
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 100 / (currentGraphics.DpiX)))
            ' Each size is scaled by 100/DpiX, so at 144 DPI a 9 pt font becomes 9*100/144 = 6.25
            ' pt.
            gboxGeneral.AppearanceCaption.Font = New System.Drawing.Font(gboxGeneral.AppearanceCaption.Font.FontFamily, (gboxGeneral.AppearanceCaption.Font.Size * 100 / (currentGraphics.DpiX)), FontStyle.Bold)
            txtLocationTitle.Font = New System.Drawing.Font(txtLocationTitle.Font.FontFamily, (txtLocationTitle.Font.Size * 100 / (currentGraphics.DpiX)))
            cmbGeneralDepartment.Font = New System.Drawing.Font(cmbGeneralDepartment.Font.FontFamily, (cmbGeneralDepartment.Font.Size * 100 / (currentGraphics.DpiX)))
            cmbIncharged.Font = New System.Drawing.Font(cmbIncharged.Font.FontFamily, (cmbIncharged.Font.Size * 100 / (currentGraphics.DpiX)))
            txtRemarks.Font = New System.Drawing.Font(txtRemarks.Font.FontFamily, (txtRemarks.Font.Size * 100 / (currentGraphics.DpiX)))
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow

        End If

        currentGraphics.Dispose()

        ' Positioning runs after the font changes so it uses the final layout.
        modCom.SetFormLocation(Me, Me.X, Me.Y)

        ' The combo lists are loaded before procGetLocationData sets their text, and the caption
        ' is built last from the record title.
        procRefreshCmbGeneralDepartments("Ship")
        procRefreshCmbIncharged()
        procGetLocationData()
        procSetUpButtons()

        flagLoadingData = False

    End Sub

    Private Sub popLocation_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Repaints frmZALVINIA whenever this window loses focus.
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' In View mode nothing is done here. Otherwise, if flagCanClose is still False the first
    ''' attempt sets it and closes; if it is already True, SplashUpdated is shown modally first.
    ''' Both paths leave the close uncancelled.
    ''' </summary>
    Private Sub popLocation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '________________________________
        ' THE PROCEDURE TO CLOSE FORM
        If Not (flagOpenMode = "View") Then

            'Verifico form posso uscire senza perdere dati
            If flagCanClose = False Then

                'Abilito uscita
                flagCanClose = True
                e.Cancel = False

            Else

                SplashUpdated.ShowDialog(Me)
                e.Cancel = False

            End If

        End If
    End Sub


    ''' <summary>
    ''' Department titles for the given company department are loaded through the vessel connection
    ''' string and replace any earlier items.
    ''' </summary>
    Private Sub procRefreshCmbGeneralDepartments(ByVal CompanyDepartment As String)

        ' CREATE LIST OF GENERAL DEPARTMENTS
        Dim GeneralDepartmentList As New clsMAGeneralDepartmentList(CompanyDepartment, Vessel.VesselsConnectionString)

        Me.cmbGeneralDepartment.Properties.Items.Clear()
        ' The leading blank item lets the combo hold no department. An empty list leaves only this
        ' entry.
        Me.cmbGeneralDepartment.Properties.Items.Add("")
        For I As Integer = 0 To GeneralDepartmentList.Count - 1
            Me.cmbGeneralDepartment.Properties.Items.Add(GeneralDepartmentList(I).GeneralDepartmentTitle)
        Next

    End Sub

    ''' <summary>
    ''' Position names are loaded in list order after a blank first item, replacing any previous
    ''' items.
    ''' </summary>
    Private Sub procRefreshCmbIncharged()

        ' CREATE LIST OF MANAGER'S POSITIONS
        Dim PositionList As New clsPositionList(Vessel.VesselsConnectionString)

        Me.cmbIncharged.Properties.Items.Clear()
        Me.cmbIncharged.Properties.Items.Add("")
        For I As Integer = 0 To PositionList.Count - 1
            Me.cmbIncharged.Properties.Items.Add(PositionList(I).PositionPolish)
        Next

    End Sub

    Private Sub procGetLocationData()

        ' Each control is set directly from the record's properties, with no lookup against the
        ' combo lists.
        With LocationEdited

            ' LOCATION TITLE
            Me.txtLocationTitle.Text = .LocationTitle
            ' GENERAL DEPARTMENT
            Me.cmbGeneralDepartment.Text = .GeneralDepartment
            ' INCHARGE
            Me.cmbIncharged.Text = .LocationIncharged
            ' REMARKS
            Me.txtRemarks.Text = .LocationDescription

        End With

    End Sub

    Private Sub procSetUpButtons()

        ' For example, title "Engine Room" in Edit mode gives "Location: Engine Room - [Edit]".
        Me.Text = "Location: " + LocationEdited.LocationTitle + " - [" + flagOpenMode + "]"

        ' All fields are unlocked first, so any mode text other than the three cases leaves them
        ' editable.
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

            ' View is the only mode that locks the fields.
            Case "View"

                Me.txtLocationTitle.Properties.ReadOnly = True
                Me.cmbGeneralDepartment.Properties.ReadOnly = True
                Me.cmbIncharged.Properties.ReadOnly = True
                Me.txtRemarks.Properties.ReadOnly = True

        End Select
    End Sub

    ''' <summary>
    ''' Returns True, after showing the stored error text and moving focus back to the control, when
    ''' the error provider holds text for it.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        'This function validates a field. 
        'When true the field entry is not valid.

        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then

            Dim errorField As String = provErrEntry.GetError(ValidatedControl).ToString()
            DevExpress.XtraEditors.XtraMessageBox.Show("Improper data entry !" + errorField, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True

        End If

        'Now we know the input is valid
        Return False

    End Function

    ''' <summary>
    ''' The error text is set when the box is empty or when the passed flag is already True.
    ''' Otherwise it is cleared, so a corrected field stops counting as invalid.
    ''' </summary>
    Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As DevExpress.XtraEditors.TextEdit, ByVal cancel_event As Boolean)

        'This function validates a non empty textbox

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
    ''' Runs each time the title box loses focus and passes the event's current cancel flag.
    ''' </summary>
    Private Sub txtLocationTitle_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtLocationTitle.Validating

        Dim MyControl As DevExpress.XtraEditors.TextEdit = CType(sender, DevExpress.XtraEditors.TextEdit)
        procValidateTxtNoEmptyDX(MyControl, e.Cancel)

    End Sub


End Class
