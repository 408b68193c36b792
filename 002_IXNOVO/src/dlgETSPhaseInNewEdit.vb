' Provides a dialog that adds, edits or shows one ETS phase-in record for a vessel: a year, a
' scope percentage and comments, all held in a clsDRETSPhaseInData object built from the vessel's
' connection string. The caller sets flagOpenMode, and the public ETSPhaseInDataEdited holds the
' values that Load copies into the controls. Load then rescales fonts, fills the controls and
' locks fields for the mode. Validating handlers keep error text in provErrEntry. OK runs those
' checks again, writes the controls back into the record and saves it, and on success tells the
' vessel's ETSPhaseInDataManager frame which item to select and refresh.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Public Class dlgETSPhaseInNewEdit
    Dim flagLoadingData As Boolean = False
    ''' <summary>
    ''' Decides what FormClosing does. False lets a close go through without showing SplashUpdated.
    ''' True makes it show SplashUpdated first. cbtOK sets it True only after a one-row save, and
    ''' Load resets it to False.
    ''' </summary>
    Dim flagCanClose As Boolean = False
    ''' <summary>
    ''' Expected to be "New", "Edit" or "View". Any other value leaves the ReadOnly settings as
    ''' designed, and OK saves nothing, so numRowsAffected stays 0 and "Database not updated !" is
    ''' shown.
    ''' </summary>
    Public flagOpenMode As String

    ''' <summary>
    ''' Prefix of the frame key, so a vessel with this value gets the frame key
    ''' "&lt;VesselIMONo&gt;ETSPhaseInDataManager".
    ''' </summary>
    Dim VesselIMONo As String = ""
    Dim VesselConnectionString As String = ""

    Public ETSPhaseInDataEdited As clsDRETSPhaseInData

    Public Sub New(ByVal nVesselIMONo As String, ByVal nVesselConnectionString As String)
        flagLoadingData = True

        InitializeComponent()
        Me.VesselConnectionString = nVesselConnectionString
        Me.VesselIMONo = nVesselIMONo

        ' The record is created here, so Load and OK always have an object to read and fill, even
        ' if the caller never replaces it.
        ETSPhaseInDataEdited = New clsDRETSPhaseInData(Me.VesselConnectionString)
    End Sub

    ''' <summary>
    ''' Both branches allow the form to close. The flag only decides whether SplashUpdated is shown
    ''' modally first, and this branch sets it True for any later close.
    ''' </summary>
    Private Sub dlgETSPhaseInNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgETSPhaseInNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim graph As Graphics
        graph = Me.CreateGraphics()

        ' At exactly 96 DPI the fonts are kept. At any other DPI each listed control's font size
        ' is multiplied by 100 / DpiX, so a 9 pt font at 120 DPI becomes 9 * 100 / 120 = 7.5 pt.
        ' Controls not listed keep their designed fonts.
        If graph.DpiX = 96 Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100.0! / graph.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100.0! / graph.DpiX, FontStyle.Bold)

            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100.0! / graph.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100.0! / graph.DpiX)
            Me.cmbETSPhaseInYear.Font = New Font(Me.cmbETSPhaseInYear.Font.FontFamily, Me.cmbETSPhaseInYear.Font.Size * 100.0! / graph.DpiX)
            Me.txtETSPhaseInScope.Font = New Font(Me.txtETSPhaseInScope.Font.FontFamily, Me.txtETSPhaseInScope.Font.Size * 100.0! / graph.DpiX)
            Me.txtETSPhaseInComments.Font = New Font(Me.txtETSPhaseInComments.Font.FontFamily, Me.txtETSPhaseInComments.Font.Size * 100.0! / graph.DpiX)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        graph.Dispose()

        ' The data is loaded before the fields are locked for the mode, and both flags are reset
        ' only after that.
        procRefreshData()
        procSetUpButtons()

        Me.flagCanClose = False
        Me.flagLoadingData = False
    End Sub

    Private Sub procSetUpButtons()

        ' New leaves all three fields editable. Edit fixes the year but keeps scope and comments
        ' editable. View makes all three read-only.
        Select Case Me.flagOpenMode
            Case "New"
                Me.cmbETSPhaseInYear.ReadOnly = False
                Me.txtETSPhaseInScope.ReadOnly = False
                Me.txtETSPhaseInComments.ReadOnly = False
            Case "Edit"
                Me.cmbETSPhaseInYear.ReadOnly = True
                Me.txtETSPhaseInScope.ReadOnly = False
                Me.txtETSPhaseInComments.ReadOnly = False
            Case "View"
                Me.cmbETSPhaseInYear.ReadOnly = True
                Me.txtETSPhaseInScope.ReadOnly = True
                Me.txtETSPhaseInComments.ReadOnly = True
        End Select
    End Sub

    Private Sub procRefreshData()
        ' Error text left from an earlier validation is cleared, so old messages cannot make
        ' funIsInvalidField reject the new values.
        Me.provErrEntry.ClearErrors()

        With Me.ETSPhaseInDataEdited
            'ETS Phase In
            Me.cmbETSPhaseInYear.EditValue = (.ETSPhaseInYear).ToString
            ' Scope is stored as a fraction and shown as a whole percentage, so 0.25 is shown as
            ' "25". cbtOK divides by 100 again when saving.
            Me.txtETSPhaseInScope.EditValue = (.ETSPhaseInScope * 100.0!).ToString("F0")
            'ETS Phase In comments
            Me.txtETSPhaseInComments.EditValue = .ETSPhaseInComments
            Me.cmbETSPhaseInYear.Select()
        End With
    End Sub

    ''' <summary>
    ''' An empty combo text, or a cancel_event passed in as True, sets the error text. Otherwise the
    ''' error for that control is cleared.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(ByVal myCmb As ComboBoxEdit, ByVal cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True

        If cancel_event = True Then
            Me.provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            Me.provErrEntry.SetError(myCmb, "")
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text gets "Numeric values only !". Otherwise the text and bounds are converted
    ''' with modCom.StrToSng and compared, and a bound given as "n" skips that side. For example,
    ''' "150" checked against "0" and "100" gets "Values outside range: 0 and 100".
    ''' </summary>
    Private Sub procValidateTxtNumericInRangeDX(ByVal myTextBox As TextEdit, ByVal cancel_event As Boolean, ByVal myMinValue As String, ByVal myMaxValue As String)

        If Not (IsNumeric(myTextBox.Text)) Then cancel_event = True

        If cancel_event = True Then
            Me.provErrEntry.SetError(myTextBox, "Numeric values only !")
        Else
            If ((myMinValue <> "n" AndAlso modCom.StrToSng(myTextBox.Text) < modCom.StrToSng(myMinValue)) OrElse
                    (myMaxValue <> "n" AndAlso modCom.StrToSng(myTextBox.Text) > modCom.StrToSng(myMaxValue))) Then
                Me.provErrEntry.SetError(myTextBox, "Values outside range: " & myMinValue & " and " & myMaxValue)
            Else
                Me.provErrEntry.SetError(myTextBox, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats any non-empty provErrEntry text as invalid. It shows that text, moves focus back to
    ''' the control and returns True, so the caller can stop at the first bad field.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As Control) As Boolean

        If Me.provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl).ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Moving focus onto each control and then onto btnHelp makes the control lose focus, which
    ''' raises its Validating handler and refreshes its error text before the check. The year is
    ''' checked before the scope. Comments are never checked.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.cmbETSPhaseInYear.Focus()
        btnHelp.Focus()
        If funIsInvalidField(Me.cmbETSPhaseInYear) = True Then Return False

        Me.txtETSPhaseInScope.Focus()
        btnHelp.Focus()
        If funIsInvalidField(Me.txtETSPhaseInScope) = True Then Return False

        Return True
    End Function

    Private Sub cmbETSPhaseInYear_Validating(sender As Object, e As CancelEventArgs) Handles cmbETSPhaseInYear.Validating
        Dim myCmb As ComboBoxEdit
        myCmb = CType(sender, ComboBoxEdit)

        Call procValidateCmbNoEmptyDX(myCmb, e.Cancel)

        Dim yearValue As Integer
        ' The integer check runs only when the empty check left no error. "abc" therefore gets
        ' "Numeric values only !", while an empty field keeps the empty-field message.
        If Me.provErrEntry.GetError(myCmb).Length = 0 AndAlso Not Integer.TryParse(myCmb.Text, yearValue) Then
            Me.provErrEntry.SetError(myCmb, "Numeric values only !")
        End If
    End Sub

    Private Sub txtETSPhaseInScope_Validating(sender As Object, e As CancelEventArgs) Handles txtETSPhaseInScope.Validating
        Dim myTextBox As TextEdit
        myTextBox = CType(sender, TextEdit)

        ' Scope is entered in percent, so the allowed range is 0 to 100.
        Call procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "100")
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim numRowsAffected As Integer = 0

        If funValidateControls() = False Then Exit Sub

        Dim myNewData As clsDRETSPhaseInData
        myNewData = Me.ETSPhaseInDataEdited

        With myNewData
            ' The year was validated as an integer and the scope as a number from 0 to 100.
            ' Entering "40" stores 0.4.
            .ETSPhaseInYear = CInt(cmbETSPhaseInYear.EditValue)
            .ETSPhaseInScope = CSng(Me.txtETSPhaseInScope.EditValue) / 100.0!
            .ETSPhaseInComments = Me.txtETSPhaseInComments.EditValue.ToString

            Select Case Me.flagOpenMode
                Case "New"
                    ' In New mode the insert is tried only when IsETSPhaseInYear reports the year
                    ' as absent. If the year is present, -2 is set and the "duplicate entry"
                    ' warning below is shown.
                    If .IsETSPhaseInYear(.ETSPhaseInYear, .ConnectionString) = False Then
                        numRowsAffected = .UpdateNew(False, "")
                        If numRowsAffected = 1 Then
                            ' After a one-row save, the manager frame's dbgETSPhaseInData
                            ' selection is pointed at this record's ItemStamp and marked to
                            ' refresh.
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh = True
                        Else
                            ' This message appears for any UpdateNew result other than 1. The
                            ' Select below may then add a second warning for 0 or -1.
                            XtraMessageBox.Show("ETS phase-in data not added. Year already in database.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh = False
                        End If

                    Else
                        numRowsAffected = -2
                    End If
                Case "Edit"
                    numRowsAffected = .UpdateEdit(False, "")
                    If numRowsAffected = 1 Then
                        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").ItemKey = .ItemStamp
                        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh = True
                    Else
                        XtraMessageBox.Show("ETS phase-in data not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "ETSPhaseInDataManager").ItemSelectedKeys("dbgETSPhaseInData").MustRefresh = False
                    End If
            End Select

        End With

        ' Only a result of 1 closes the dialog. Other values keep it open with a warning, and
        ' values not listed show nothing further.
        Select Case numRowsAffected
            Case 1
                Me.flagCanClose = True
                Me.Close()
            Case 0
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -1
                XtraMessageBox.Show("Year already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click

        ' HelpFilesViewer chooses between the in-app help window and the system's default handler
        ' started through Process.Start.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' If ManageFrame refuses to open another "Help" frame, no help window is created
                ' and the user is told instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim fHelp As New frmHelp
                    fHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    fHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Online help falls back to the local copy when TestInternetConnection
                            ' returns False.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then
                                fHelp.HelpFilesLocation = "Local server"
                            Else
                                fHelp.HelpFilesLocation = "On-line"
                            End If

                            ' Only "English" and "Polish" choose a help file. Any other language
                            ' leaves HelpFile unset on the window.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    fHelp.HelpFile = "3935_ETSDataNewEditDelete.html"
                                Case "Polish"
                                    fHelp.HelpFile = "3935_ETSDataNewEditDeletePOL.html"
                            End Select

                        Case "Local server"
                            fHelp.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    fHelp.HelpFile = "3935_ETSDataNewEditDelete.html"
                                Case "Polish"
                                    fHelp.HelpFile = "3935_ETSDataNewEditDeletePOL.html"
                            End Select

                    End Select
                    fHelp.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"

                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3935_ETSDataNewEditDelete.html")

                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3935_ETSDataNewEditDeletePOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' No separator is added between HelpDirectoryLocal and the file
                                ' name, so the path is right only when the directory value already
                                ' ends with one.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3935_ETSDataNewEditDelete.html")

                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3935_ETSDataNewEditDeletePOL.html")
                        End Select
                End Select
        End Select

    End Sub

End Class
