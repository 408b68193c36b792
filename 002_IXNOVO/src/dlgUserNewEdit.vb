' Dialog for creating or editing one user record: it loads the user into a local clsUser, shows it
' in DevExpress editors, and writes the edits back when OK is pressed. The constructor picks the
' mode ("New" or "Edit") and loads the record, Load scales fonts and calls procRefreshData, which
' fills the lists, copies the user into the controls and sets which controls are enabled. While
' the user types, the name and position handlers keep UserEdited.Login in step. OK validates each
' field through provErrEntry, copies the controls into UserEdited and saves; a new user goes to
' the MySQL database first and to the local database only if that succeeds. Export and Print work
' on the same UserEdited object.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient


Public Class dlgUserNewEdit
  ''' <summary>
  ''' Read by the FormClosing handler: False means the close is simply allowed, True means the
  ''' splash dialog is shown first; Load resets it to False and a successful OK sets it to True just
  ''' before Close.
  ''' </summary>
  Public flagCanClose As Boolean = False
  ''' <summary>
  ''' Holds "New" or "Edit", as passed to the constructor; procSetUpButtons and cbtOK_Click branch
  ''' on these two exact strings.
  ''' </summary>
  Public flagOpenMode As String
  Public UserEdited As New clsUser(frmZALVINIA.ZALVINIA.VesselsConnectionString)            ' temporary object created for usage in this dialog box, before data will be saved to database
  ''' <summary>
  ''' Built in the constructor: empty in "New" mode, from the loaded login and password in "Edit"
  ''' mode; any other mode string leaves it Nothing.
  ''' </summary>
  Public UserEditedMySQL As clsUserMySQL
  Private UserEditedItemStamp As String
  ''' <summary>
  ''' Connection string handed to the clsUserMySQL built in the constructor; cbtOK_Click builds its
  ''' own MySQL user from frmZALVINIA's connection string instead.
  ''' </summary>
  Private VoyagerdataConnectionString As String


  ' ---------------------------------------------------------------------------
  ' ----------------------------- INITIALIZATION ------------------------------
  ' ---------------------------------------------------------------------------
  Public Sub New(ByVal OpenMode As String, ByVal UserEditedItemStamp As String, ByVal VoyagerdataConnectionString As String)
    ' call to initialize components
    ' must be placed before any initializations
    InitializeComponent()

    ' InitializeComponent has already run and UserEdited was created by its field initializer, so
    ' in "Edit" mode LoadByItemStamp fills that existing object before Load copies it into the
    ' controls.
    Me.flagOpenMode = OpenMode
    Me.VoyagerdataConnectionString = VoyagerdataConnectionString

    ' initialization of user, depends on opening mode
    Select Case OpenMode
      Case "New"
        ' create new EMPTY instance of user 
        Me.UserEditedMySQL = New clsUserMySQL(Me.VoyagerdataConnectionString)

      Case "Edit"
        ' create instance of User and datas will be readed from data-server
        Me.UserEdited.LoadByItemStamp(UserEditedItemStamp)
        ' Uses the Login and Password just read from the vessels database, so it depends on
        ' LoadByItemStamp having run first.
        Me.UserEditedMySQL = New clsUserMySQL(Me.UserEdited.Login, Me.UserEdited.Password, Me.VoyagerdataConnectionString)

    End Select


  End Sub

  ''' <summary>
  ''' Closing is never cancelled here; the flag only decides whether SplashUpdated is shown. Cancel
  ''' leaves the flag False and closes without the splash, while a successful save sets it True, so
  ''' the splash appears before the form goes.
  ''' </summary>
  Private Sub dlgUserNewEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' destroyed all object on the end
    If Me.flagCanClose = False Then
      Me.flagCanClose = True
      e.Cancel = False

    Else
      ' Shown modally with this form as owner, so closing waits until the splash is dismissed.
      SplashUpdated.ShowDialog(Me)
      e.Cancel = False
    End If

  End Sub

  Private Sub dlgUserNewEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim g As Graphics = Me.CreateGraphics()

    ' Fonts are scaled by 100 / DpiX rather than 96 / DpiX; at 120 DPI a 10 pt font becomes 10 *
    ' 100 / 120 ≈ 8.33 pt, and at 96 DPI this branch is skipped.
    If g.DpiX <> 96 Then    ' check if font size is 96 DPI which is default in Windows
      ' if not 96 DPI then we need to chhange size of all controls and form

      'and we are changing a font size here
      Me.Font = New Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / g.DpiX)
      ' The header keeps its bold style; the other controls get a new font with the default style.
      Me.lblHeader.Font = New Drawing.Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / g.DpiX, FontStyle.Bold)

      Me.cbtExport.Font = New Drawing.Font(Me.cbtExport.Font.FontFamily, Me.cbtExport.Font.Size * 100 / g.DpiX)
      Me.cbtPrint.Font = New Drawing.Font(Me.cbtPrint.Font.FontFamily, Me.cbtPrint.Font.Size * 100 / g.DpiX)
      Me.cbtOK.Font = New Drawing.Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / g.DpiX)
      Me.cbtCancel.Font = New Drawing.Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / g.DpiX)

      Me.cbtSeePassword.Font = New Drawing.Font(Me.cbtSeePassword.Font.FontFamily, Me.cbtSeePassword.Font.Size * 100 / g.DpiX)
      Me.cbtChangePassword.Font = New Drawing.Font(Me.cbtChangePassword.Font.FontFamily, Me.cbtChangePassword.Font.Size * 100 / g.DpiX)

      Me.cmbAccessLevel.Font = New Drawing.Font(Me.cmbAccessLevel.Font.FontFamily, Me.cmbAccessLevel.Font.Size * 100 / g.DpiX)
      Me.cmbPosition.Font = New Drawing.Font(Me.cmbPosition.Font.FontFamily, Me.cmbPosition.Font.Size * 100 / g.DpiX)
      Me.cmbDepartment.Font = New Drawing.Font(Me.cmbDepartment.Font.FontFamily, Me.cmbDepartment.Font.Size * 100 / g.DpiX)

      Me.chkActivated.Font = New Drawing.Font(Me.chkActivated.Font.FontFamily, Me.chkActivated.Font.Size * 100 / g.DpiX)
      Me.chkSuspended.Font = New Drawing.Font(Me.chkSuspended.Font.FontFamily, Me.chkSuspended.Font.Size * 100 / g.DpiX)
      Me.chkDeleted.Font = New Drawing.Font(Me.chkDeleted.Font.FontFamily, Me.chkDeleted.Font.Size * 100 / g.DpiX)


      ' Both branches set FixedDialog, so the border style does not depend on DPI.
      Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

    Else
      Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

    End If

    ' The Graphics object from CreateGraphics holds a device context and is released as soon as
    ' DpiX has been read.
    g.Dispose()

    Me.flagCanClose = False             'flag for close form

    ' performs all initializations for databases and lists etc.
    Me.procRefreshData()

  End Sub


  ' ---------------------------------------------------------------------------
  ' --------------------------- DATA VALIDATION -------------------------------
  ' --------------------------------------------------------------------------
  Private Sub txtFirstName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
    ' Every keystroke in the first name recomputes the login through SetLogin with the current
    ' position text and shows the result in txtLogin, so txtLogin mirrors UserEdited.Login.
    Me.UserEdited.FirstName = Me.txtFirstName.Text
    Me.UserEdited.SetLogin(cmbPosition.Text)

    Me.txtLogin.Text = Me.UserEdited.Login
  End Sub

  Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
    ' Accepts only control keys (backspace, etc.), letters and separator characters such as space;
    ' a digit or hyphen is swallowed by setting Handled.
    If Char.IsControl(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
      e.Handled = True
    End If
  End Sub

  Private Sub txtFirstName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFirstName.Validating
    ' Records an empty first name as an error in provErrEntry; funValidateControls later reads
    ' that mark through funIsInvalidField.
    procValidateTxtNoEmptyDX(Me.txtFirstName, e.Cancel)
  End Sub

  Private Sub txtLastName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged
    Me.UserEdited.LastName = Me.txtLastName.Text
    ' Same login rebuild as for the first name, so the login follows whichever name box changed
    ' last.
    Me.UserEdited.SetLogin(cmbPosition.Text)

    Me.txtLogin.Text = Me.UserEdited.Login
  End Sub

  Private Sub txtLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
    ' Same letter, separator and control-key filter as the first name box.
    If Char.IsControl(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And Char.IsSeparator(e.KeyChar) = False Then
      e.Handled = True
    End If
  End Sub

  Private Sub txtLastName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLastName.Validating
    procValidateTxtNoEmptyDX(Me.txtLastName, e.Cancel)
  End Sub

  Private Sub procReloadCmbPrefix()
    ' loads all available positions to combobox
    Dim SQLconnection As SqlConnection
    Dim SQLcommand As SqlCommand
    Dim SQLreader As SqlDataReader = Nothing
    Dim strSQL As String
    Dim strDataConnection As String


    ' With no vessels connection string the position list is left as it was and no error is shown.
    If frmZALVINIA.ZALVINIA.VesselsConnectionString = "" Then Exit Sub
    strDataConnection = frmZALVINIA.ZALVINIA.VesselsConnectionString

    ' create connection to database in default server location (local or defined)
    SQLconnection = New SqlConnection(strDataConnection)
    ' create SQL query
    strSQL = "SELECT * FROM Positions"
    ' Reads every column of Positions, but only PositionPolish is used, one combobox item per row
    ' in the order the server returns them.
    SQLcommand = New SqlCommand(strSQL, SQLconnection)

    Try
      ' Open and ExecuteReader both sit inside the Try, so an unreachable server or a bad query
      ' ends in the error message box and leaves the list as it stood.
      SQLconnection.Open()

      ' define reader and executes command
      SQLreader = SQLcommand.ExecuteReader()

      ' The list is cleared only after the reader has opened, so a failure before this point keeps
      ' the old items.
      Me.cmbPosition.Properties.Items.Clear()


      While SQLreader.Read()      ' parse data 
        ' write directly to dialog form
        If SQLreader.Item("PositionPolish") Is System.DBNull.Value Then
          ' A NULL position still adds an empty item, so the item count matches the row count.
          Me.cmbPosition.Properties.Items.Add("")
        Else
          Me.cmbPosition.Properties.Items.Add(SQLreader.Item("PositionPolish").ToString)
        End If
      End While


      '--------------------------------------------------------------------

      SQLreader.Close()
      SQLconnection.Close()

    Catch ex As Exception
      ' error durin the access to database
      If SQLreader IsNot Nothing Then SQLreader.Close()
      ' Close is called on the connection even when Open failed; closing an unopened SqlConnection
      ' does not throw.
      SQLconnection.Close()
      XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub procReloadDepartments()
    ' Fixed department list starting with an empty entry; choosing that empty entry fails the
    ' department validation.
    Me.cmbDepartment.Properties.Items.Clear()
    Me.cmbDepartment.Properties.Items.Add("")
    Me.cmbDepartment.Properties.Items.Add("Deck")
    Me.cmbDepartment.Properties.Items.Add("Electrician")
    Me.cmbDepartment.Properties.Items.Add("Engine")
    Me.cmbDepartment.Properties.Items.Add("Hotel")
    Me.cmbDepartment.Properties.Items.Add("ISM")
    Me.cmbDepartment.Properties.Items.Add("Office")
    Me.cmbDepartment.Properties.Items.Add("Ship")
  End Sub

  ''' <summary>
  ''' The list offered depends on the logged-in user's level, not on the level of the user being
  ''' edited.
  ''' </summary>
  Private Sub procReloadCmbAccessLevels()
    ' loads all available Access Levels to combobox 
    ' depends from the User AccessLevel from main database
    Dim i As Integer

    Me.cmbAccessLevel.Properties.Items.Clear()
    ' CInt converts the level text, so a non-numeric level throws here. A logged-in level of 3
    ' offers 1 to 5; a level of 7 offers 1 to 7.
    Select Case CInt(frmZALVINIA.ZALVINIA.User.AccessLevel)
      Case Is < 6
        ' show fixed list
        For i = 1 To 5
          Me.cmbAccessLevel.Properties.Items.Add(i)
        Next

      Case Is >= 6
        ' show available access levels
        For i = 1 To CInt(frmZALVINIA.ZALVINIA.User.AccessLevel)
          Me.cmbAccessLevel.Properties.Items.Add(i)
        Next

    End Select
  End Sub

  ''' <summary>
  ''' Lists are filled before the texts are set so that the combobox texts can match existing items.
  ''' </summary>
  Private Sub procRefreshData()
    ' performs all initializations for databases and lists etc.
    Me.provErrEntry.ClearErrors()

    ' read available prefixes
    Me.procReloadCmbPrefix()

    ' read available project departments
    Me.procReloadDepartments()

    ' read available access level
    Me.procReloadCmbAccessLevels()

    ' load data to form from local User
    With Me.UserEdited
      ' Localzation data
      Me.txtFirstName.Text = .FirstName
      ' Assigning the name boxes fires their TextChanged handlers, which call SetLogin with
      ' whatever cmbPosition holds at that moment, before the position below is set; txtLogin is
      ' then overwritten from .Login further down.
      Me.txtLastName.Text = .LastName
      ' If this text matches an item, SelectedIndexChanged may fire and rebuild the login with
      ' this position.
      Me.cmbPosition.Text = .Position

      ' System data
      Me.cmbDepartment.Text = .Department
      ' Shows the Login as it stands after the handler calls above, which may differ from the
      ' value stored in the database.
      Me.txtLogin.Text = .Login
      Me.txtPassword.Text = .Password
      Me.cmbAccessLevel.Text = .AccessLevel
      Me.txtMailAddress.Text = .MailAddress
      ' Verified is treated as a number in which any non-zero value means activated; cbtOK_Click
      ' writes it back as exactly 1 or 0.
      Me.chkActivated.Checked = (.Verified <> 0)
      Me.chkSuspended.Checked = .Suspended
      Me.chkDeleted.Checked = .IsDeleted
      ' Puts the caret in the first name box when the dialog opens.
      Me.txtFirstName.Select()
    End With

    ' init buttons
    Me.procSetUpButtons()

  End Sub

  ''' <summary>
  ''' The password box is disabled in every mode; a password can only be changed through
  ''' cbtChangePassword.
  ''' </summary>
  Private Sub procSetUpButtons()
    ' setup all buttons depends on opening mode and access level

    Select Case Me.flagOpenMode
      Case "New"
        ' In "New" mode suspension, deletion, export and print are unavailable, because the record
        ' does not exist yet.
        Me.txtFirstName.Enabled = True
        Me.txtLastName.Enabled = True
        Me.cmbPosition.Enabled = True
        Me.cmbDepartment.Enabled = True
        Me.txtPassword.Enabled = False
        Me.cbtChangePassword.Enabled = False
        Me.cbtSeePassword.Visible = True
        Me.cmbAccessLevel.Enabled = True
        Me.txtMailAddress.Enabled = True
        Me.chkSuspended.Enabled = False
        Me.chkDeleted.Enabled = False
        Me.cbtExport.Enabled = False
        Me.cbtPrint.Enabled = False

        ' Exit Sub only ends the procedure early; the outer Select would end here anyway.
        Exit Sub

      Case "Edit"

        ' Compared as the text "9", so only that exact string gets full rights; "09" or 9 stored
        ' with spaces falls into Case Else.
        Select Case frmZALVINIA.ZALVINIA.User.AccessLevel
          Case "9"
            ' Level 9 may edit every field and may export and print; only the password box stays
            ' disabled.
            Me.txtFirstName.Enabled = True
            Me.txtLastName.Enabled = True
            Me.cmbPosition.Enabled = True
            Me.cmbDepartment.Enabled = True
            Me.txtPassword.Enabled = False
            Me.cbtChangePassword.Enabled = True
            Me.cbtSeePassword.Visible = True
            Me.cmbAccessLevel.Enabled = True
            Me.txtMailAddress.Enabled = True
            Me.chkSuspended.Enabled = True
            Me.chkDeleted.Enabled = True
            Me.cbtExport.Enabled = True
            Me.cbtPrint.Enabled = True

            Exit Sub

          Case Else
            ' Any other level sees a read-only record with the password hidden.
            Me.txtFirstName.Enabled = False
            Me.txtLastName.Enabled = False
            Me.cmbPosition.Enabled = False
            Me.cmbDepartment.Enabled = False
            Me.txtPassword.Enabled = False
            Me.cbtSeePassword.Visible = False
            Me.cmbAccessLevel.Enabled = False
            Me.txtMailAddress.Enabled = False
            Me.chkSuspended.Enabled = False
            Me.chkDeleted.Enabled = False
            Me.cbtExport.Enabled = False

            ' A user below level 9 may change only their own password, recognised by matching
            ' UserSignature.
            If frmZALVINIA.ZALVINIA.User.UserSignature = Me.UserEdited.UserSignature Then
              Me.cbtChangePassword.Enabled = True

            Else
              Me.cbtChangePassword.Enabled = False

            End If

            Me.cbtPrint.Enabled = False

        End Select

    End Select

  End Sub

  Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
    ' Passwords are limited to letters and digits; punctuation and spaces are dropped as they are
    ' typed.
    If Char.IsControl(e.KeyChar) = False And Char.IsLetterOrDigit(e.KeyChar) = False Then
      e.Handled = True
    End If
  End Sub

  Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
    ' An empty password is recorded as an error in provErrEntry, like the name boxes.
    Me.procValidateTxtNoEmptyDX(Me.txtPassword, e.Cancel)
  End Sub

  Private Sub cmbPosition_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbPosition.Validating
    ' The three combobox checks only test for empty text; text typed in that is not in the list
    ' passes.
    Me.procValidateCmbNoEmptyDX(Me.cmbPosition, e.Cancel)
  End Sub

  Private Sub cmbDepartment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbDepartment.Validating
    Me.procValidateCmbNoEmptyDX(Me.cmbDepartment, e.Cancel)
  End Sub



  Private Sub cmbAccessLevel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbAccessLevel.Validating
    Me.procValidateCmbNoEmptyDX(Me.cmbAccessLevel, e.Cancel)
  End Sub

  ''' <summary>
  ''' Each field is focused and then focus moves to btnHelp, which makes the field raise its
  ''' Validating event and refresh its provErrEntry mark before it is checked. The first invalid
  ''' field in the order first name, last name, position, department, password, access level stops
  ''' the check, shows its message and gets the focus back.
  ''' </summary>
  Private Function funValidateControls() As Boolean
    Me.txtFirstName.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.txtFirstName) Then Return False
    Me.txtLastName.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.txtLastName) Then Return False
    Me.cmbPosition.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.cmbPosition) Then Return False
    Me.cmbDepartment.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.cmbDepartment) Then Return False
    Me.txtPassword.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.txtPassword) Then Return False
    Me.cmbAccessLevel.Focus()
    Me.btnHelp.Focus()
    If Me.funIsInvalidField(Me.cmbAccessLevel) Then Return False

    Return True
  End Function

  Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean
    ' check if there is something wrong with data inputed
    ' checks only via Error Providers
    If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
      ' The message text and the stored error text are joined with no space between them.
      XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
      ' Returns focus to the offending control so the user can correct it straight away.
      ValidatedControl.Focus()
      Return True

    Else
      Return False

    End If
  End Function

  ''' <summary>
  ''' Marks an empty text box with an error, or clears the mark when the box has text.
  ''' </summary>
  Private Sub procValidateTxtNoEmptyDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean)
    ' mark empty text field in error provider
    If myTextBox.Text.Length = 0 Then cancel_event = True

    ' A control whose mark is empty counts as valid in funIsInvalidField, which tests only the
    ' length of the error text.
    If cancel_event Then
      Me.provErrEntry.SetError(myTextBox, "Empty field not alowed !")
    Else
      Me.provErrEntry.SetError(myTextBox, "")
    End If
  End Sub

  ''' <summary>
  ''' Same empty check as the text boxes, applied to DevExpress comboboxes.
  ''' </summary>
  Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)
    ' mark empty combobox in error provider
    If myCmb.Text.Length = 0 Then cancel_event = True

    If cancel_event Then
      Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
    Else
      Me.provErrEntry.SetError(myCmb, "")
    End If
  End Sub


  ' ---------------------------------------------------------------------------
  ' ------------------------- CONTROLS EVENTS ---------------------------------
  ' ----------------------------------------------- ----------------------------

  Private Sub cmbPosition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPosition.SelectedIndexChanged
    ' Picking a position from the list rebuilds the login the same way the name boxes do; typing a
    ' position into the box without selecting an item does not.
    Me.UserEdited.SetLogin(cmbPosition.Text)
    Me.txtLogin.Text = Me.UserEdited.Login
  End Sub


  ' ---------------------------------------------------------------------------
  ' ------------------------- BUTTONS EVENTS ----------------------------------
  ' --------------------------------------------------- -------------------------

  ' CANCEL changes, close window, no refresh data in main list -----------------
  Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
    ' Close runs FormClosing with flagCanClose False, so no splash appears, and the users manager
    ' list is then refreshed even though nothing was saved.
    Me.Close()

    ' refresh users manager list
    frmUsersManager.procRefreshData()

  End Sub


  ' SAVE changes, close window, refresh data in main list ----------------------
  Private Sub cbtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtOK.Click
    ' update data in datbase when all data is entered correctly
    ' define variables
    Dim intErrorUpdate As Integer = 0

    ' verify data validity
    If Me.funValidateControls() Then
      ' validate ok, continue
      With Me.UserEdited
        ' UserEdited is updated from the controls only after every field has passed validation, so
        ' a failed validation leaves it as the handlers last set it.
        .FirstName = Me.txtFirstName.Text
        .LastName = Me.txtLastName.Text
        .Position = Me.cmbPosition.Text
        ' Takes the login from txtLogin, which the name and position handlers keep in step with
        ' SetLogin.
        .Login = Me.txtLogin.Text
        .Password = Me.txtPassword.Text
        .AccessLevel = Me.cmbAccessLevel.Text
        .MailAddress = Me.txtMailAddress.Text
        .Suspended = Me.chkSuspended.Checked
        .IsDeleted = Me.chkDeleted.Checked

        ' The checkbox is stored as the number 1 or 0 in Verified.
        Select Case Me.chkActivated.Checked
          Case True
            .Verified = 1

          Case False
            .Verified = 0

        End Select


        ' Stamps the local time of this save.
        .DateModified = DateTime.Now
        .Department = Me.cmbDepartment.Text

        ' check opening mode
        Select Case Me.flagOpenMode
          ' Unless the access check, the connection test and the online insert all succeed,
          ' intErrorUpdate stays 0, so the final Select also shows "Database not updated !".
          Case "New"
            ' work on main SQLExpress, which will be synchronized to others computers
            ' return codes:     1           - user updated and data saved: sucessful end
            '                   0           - record not saved
            '                   -1          - user duplicated - can't save

            ' check if access is granted
            If GetAccessGranted("dlgUserNewEdit", "DefineUserFTP", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString) Then

              ' checke if connection via SQL sonnector is avaliable
              If frmZALVINIA.ZALVINIA.TestConnectionMySQL Then
                ' connection ok
                ' add user to online database first
                If (New clsUserMySQL(frmZALVINIA.ZALVINIA.VoyagerdataConnectionString) With _
                  {.ItemStamp = Me.UserEdited.ItemStamp, .AccessLevel = CInt(Me.UserEdited.AccessLevel), .Activated = False, .FirstName = Me.UserEdited.FirstName, .LastName = Me.UserEdited.LastName, _
                  .Login = Me.UserEdited.Login, .MailAddress = Me.UserEdited.MailAddress, .Password = Me.UserEdited.Password, .Position = Me.UserEdited.Position, .RemindMePassword = Me.UserEdited.RemindMePassword, _
                  .Suspended = False, .IsDeleted = False, .Department = Me.UserEdited.Department}).UpdateNew("") = 1 Then

                  ' The local insert runs only after the online insert returned 1, so a user is
                  ' never added locally without an online record.
                  intErrorUpdate = Me.UserEdited.UpdateNew(False, "")
                End If

                ' On 1 the users manager list is told to select the new ItemStamp and refresh; any
                ' other code leaves its refresh flag off.
                Select Case intErrorUpdate
                  Case 1
                    ' user added in database
                    ' change selected item
                    frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").ItemKey = Me.UserEdited.ItemStamp
                    ' MustRefresh asks the users manager frame to reload its list, with ItemKey as
                    ' the row to select.
                    frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").MustRefresh = True

                  Case Else
                    ' This message comes before the generic message of the final Select below.
                    XtraMessageBox.Show("User not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' user not added
                    frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").MustRefresh = False

                End Select

              Else
                ' connection not ok
                XtraMessageBox.Show("Internet connection required. User not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

              End If

            Else
              ' access not granted
              XtraMessageBox.Show("Access level required for this operation. User not added.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

          ' An edit writes only to the local database; the MySQL record is not touched here.
          Case "Edit"
            ' return codes:     1           - user updated and data saved: sucessful end
            '                   0           - record not saved
            '                   -2          - can't save, recors is deleted
            intErrorUpdate = Me.UserEdited.UpdateEdit("")

            ' On success the users manager selection is moved to this record and marked for
            ' refresh, as for a new user.
            Select Case intErrorUpdate
              Case 1
                ' user updated, save data
                ' change selected item
                frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").ItemKey = Me.UserEdited.ItemStamp
                frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").MustRefresh = True

              Case Else
                ' Shown first; the final Select then adds its own message for a 0 or -2 code.
                XtraMessageBox.Show("User not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' user not updated
                frmZALVINIA.ZALVINIA.Frames.Item("UsersManager").ItemSelectedKeys.Item("lstUsers").MustRefresh = False

            End Select

        End Select
      End With

    Else
      ' not all data entered properly
    End If

    ' show result of the update
    Select Case intErrorUpdate
      ' Only a return of 1 closes the form. Setting flagCanClose first makes FormClosing show the
      ' splash, and the dialog stays open on every other code so the user can retry.
      Case 1
        Me.flagCanClose = True
        ' user saved in database and data send to synchronization 
        Me.Close()

      ' Also reached when validation failed, access was refused or there was no connection,
      ' because intErrorUpdate starts at 0.
      Case 0
        XtraMessageBox.Show("Database not updated !", "Edit user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

      ' -1 comes only from the "New" path, from UserEdited.UpdateNew.
      Case -1
        ' can't save record - duplicated record
        XtraMessageBox.Show("User with specified login and password already exists. Database not updated", "Edit user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

      ' -2 comes only from the "Edit" path, from UpdateEdit.
      Case -2
        XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "Edit user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Select
  End Sub


  ''' <summary>
  ''' The user is marked activated and saved to the database before the file is written; if that
  ''' save does not return 1 no file is created.
  ''' </summary>
  Private Sub procExportUser()
    ' save datta of selected user to .ucfg file for import on the vessel
    Dim strDataExportUser As String

    ' default file location cwhich use user
    Me.dlgSaveExportUser.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    ' The suggested file name joins first name, last name, position and login with underscores,
    ' for example John_Smith_Master_jsmith.
    Me.dlgSaveExportUser.FileName = Me.UserEdited.FirstName & "_" & Me.UserEdited.LastName & "_" & Me.UserEdited.Position & "_" & Me.UserEdited.Login

    ' display dilaog
    If Me.dlgSaveExportUser.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' Ticks the checkbox as well, so a later OK keeps Verified at 1.
      Me.chkActivated.Checked = True
      Me.UserEdited.Verified = 1
      Me.UserEdited.DateModified = DateTime.Now
      ' Writes the whole UserEdited object as it stands, including any unsaved field changes
      ' copied in earlier by OK.
      If Me.UserEdited.UpdateEdit("") <> 1 Then
        XtraMessageBox.Show("Database not updated !", "Edit user", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
      End If

      strDataExportUser = Me.dlgSaveExportUser.FileName

      ' save data to file
      Me.procSaveExportedUser(strDataExportUser)
    End If
  End Sub

  ''' <summary>
  ''' Writes a gzip-compressed binary record of 15 fields in a fixed order; any reader must read the
  ''' same fields in the same order and with the same types, because BinaryWriter writes no field
  ''' names or markers.
  ''' </summary>
  Private Sub procSaveExportedUser(ByVal ExportedUserPathFile As String)
    ' save exported user into file
    Dim objStreamOutput As FileStream = Nothing
    Dim objStreamOutputCompressed As GZipStream
    Dim objBinWriterCompressed As BinaryWriter

    Try
      ' open compresed strem
      objStreamOutput = New FileStream(ExportedUserPathFile, FileMode.Create)
      objStreamOutputCompressed = New GZipStream(objStreamOutput, CompressionMode.Compress)
      ' Strings are written length-prefixed; other fields use the BinaryWriter overload for their
      ' runtime type.
      objBinWriterCompressed = New BinaryWriter(objStreamOutputCompressed)

      ' write user record fields to the file
      With objBinWriterCompressed
        .Write(Me.UserEdited.FirstName)
        .Write(Me.UserEdited.LastName)
        .Write(Me.UserEdited.Position)
        .Write(Me.UserEdited.Login)
        .Write(Me.UserEdited.Password)
        .Write(Me.UserEdited.AccessLevel)
        .Write(Me.UserEdited.Verified)
        .Write(Me.UserEdited.VerificationString)
        .Write(Me.UserEdited.MailAddress)
        .Write(Me.UserEdited.RemindMePassword)
        .Write(Me.UserEdited.Suspended)
        ' The date is written as text by ToString, so its format follows the current culture of
        ' the exporting machine.
        .Write(Me.UserEdited.DateModified.ToString)
        .Write(Me.UserEdited.Department)
        .Write(Me.UserEdited.ItemStamp)
        .Write(Me.UserEdited.IsDeleted)

        ' Closing the writer also closes the GZipStream and the file stream, which flushes the
        ' last compressed block; without it the file would be incomplete.
        .Close()
      End With

      ' inform dialog box user has been exported
      XtraMessageBox.Show("User exported to file: " & ExportedUserPathFile, "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    Catch ex As Exception
      'cannot create file
      If objStreamOutput IsNot Nothing Then objStreamOutput.Close()
      XtraMessageBox.Show("Improper file name.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub


  ' PRINT user report
  Private Sub cbtPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtPrint.Click
    ' ManageFrame limits how many windows may be open; if it refuses, no preview is created.
    If frmZALVINIA.ZALVINIA.ManageFrame("Open", "UserNewEdit", 1, "View") Then
      Dim PrintPreview As New frmPrintPreview
      PrintPreview.flgCaller = "UserNewEdit"
      PrintPreview.flgVesselItemStamp = ""
      ' Passes six fields by position: indices 0 to 5 hold first name, last name, position, login,
      ' password and access level.
      PrintPreview.PrintDataUserNewEdit(0) = Me.UserEdited.FirstName
      PrintPreview.PrintDataUserNewEdit(1) = Me.UserEdited.LastName
      PrintPreview.PrintDataUserNewEdit(2) = Me.UserEdited.Position
      PrintPreview.PrintDataUserNewEdit(3) = Me.UserEdited.Login
      PrintPreview.PrintDataUserNewEdit(4) = Me.UserEdited.Password
      PrintPreview.PrintDataUserNewEdit(5) = Me.UserEdited.AccessLevel

      ' Shown modally, so this dialog waits until the preview is closed.
      PrintPreview.ShowDialog()
    Else
      XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub


  ' HELP button
  Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    Dim HelpViewer As frmHelp

    ' "Help viewer" opens the built-in frmHelp and returns; "Web browser" falls through to the
    ' second Select, which opens the page with Process.Start; any other setting does nothing.
    Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
      Case "Help viewer"
        ' check access limits
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
          HelpViewer = New frmHelp
          HelpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
          HelpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

          Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
            Case "On-line"
              ' check connection to internet to set proper location
              If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                HelpViewer.HelpFilesLocation = "Local server"
              Else
                HelpViewer.HelpFilesLocation = "On-line"

              End If


              ' A language other than English or Polish leaves HelpFile unset.
              Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                Case "English"
                  HelpViewer.HelpFile = "2400_Users.html"

                Case "Polish"
                  HelpViewer.HelpFile = "2400_UsersPOL.html"

              End Select


            Case "Local server"

              HelpViewer.HelpFilesLocation = "Local server"

              Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                Case "English"
                  HelpViewer.HelpFile = "2400_Users.html"

                Case "Polish"
                  HelpViewer.HelpFile = "2400_UsersPOL.html"

              End Select

          End Select

          ' Shown modeless, so the help window stays open beside this dialog.
          HelpViewer.Show()
          Exit Sub

        Else
          XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Exit Sub

        End If

      Case "Web browser"
        ' open help files below

      Case Else
        Exit Sub

    End Select


    ' depends on setting open in windows viewer or web browser
    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
      ' Browser mode builds the full page address and lets the shell open it with the default
      ' browser.
      Case "On-line"
        ' online help files
        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
          Case "English"
            Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_Users.html")
            Exit Sub

          Case "Polish"
            Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/2400_UsersPOL.html")
            Exit Sub

        End Select

      Case "Local server"
        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
          Case "English"
            ' The local help directory is joined directly to the file name, so it has to end with
            ' a path separator.
            Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_Users.html")
            Exit Sub

          Case "Polish"
            Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "2400_UsersPOL.html")
            Exit Sub

        End Select

    End Select

  End Sub

  Private Sub cbtExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtExport.Click
    ' The button is enabled only in "Edit" mode for level 9, so export always works on a record
    ' that already exists.
    Me.procExportUser()
  End Sub

  Private Sub cbtSeePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSeePassword.Click
    ' show/hide password
    If Me.txtPassword.Properties.PasswordChar = "*" Then
      ' A null PasswordChar shows the text in clear; the next click restores the asterisk mask.
      Me.txtPassword.Properties.PasswordChar = vbNullChar
    Else
      Me.txtPassword.Properties.PasswordChar = "*"
    End If
  End Sub

  Private Sub cbtChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtChangePassword.Click
    ' display change password dialog
    Dim cbtChangePassword As New dlgUserChangePassword("UserNewEdit", Me.UserEdited.Password, Me.UserEdited.RemindMePassword)

    ' Passes the current password and reminder to the password dialog and opens it modally over
    ' this form.
    cbtChangePassword.ShowDialog(Me)
  End Sub

  Private Sub chkSuspended_CheckedChanged(sender As Object, e As EventArgs) Handles chkSuspended.CheckedChanged

  End Sub
End Class
