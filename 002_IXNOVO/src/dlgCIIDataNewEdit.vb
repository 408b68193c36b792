' Dialog for adding, editing or viewing one year's CII record of a vessel, backed by a
' clsDRCIIData object created in the constructor. On Load the fonts are rescaled for screens other
' than 96 DPI, the object's values are copied into the editors, and flagOpenMode decides which
' editors are read-only, so the caller must set it before the form loads. Each editor's Validating
' handler writes an error text to provErrEntry. OK forces every editor to validate and stops at
' the first one with an error; otherwise it copies the editors back into the object and saves it
' through UpdateNew or UpdateEdit. A successful save tells the vessel's CII manager frame which
' item to select and that its grid must refresh, then closes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Imports System.ComponentModel

Public Class dlgCIIDataNewEdit
    Inherits XtraForm
    Private flagLoadingData As Boolean = False    'don't take any actions if TRUE
    Private flagCanClose As Boolean = False       'allow code closing - when flagCanClose = True
    'form control flags
    Public flagOpenMode As String 'can be: New/Edit/Delete/View
    'form specific variables
    Private VesselIMONo As String = ""   'this form parent is specyfic to Vessel and IMO No is used as a Frame key ID
    ''' <summary>
    ''' Handed to the data object in the constructor; the New-mode duplicate check uses the object's
    ''' own ConnectionString property.
    ''' </summary>
    Private VesselConnectionString As String = ""
    'data objects
    Public CIIDataEdited As clsDRCIIData

    Public Sub New(nVesselIMONo As String, nVesselConnectionString As String) 'use for New and View modes
        flagLoadingData = True
        InitializeComponent()
        VesselConnectionString = nVesselConnectionString
        VesselIMONo = nVesselIMONo
        ' A fresh record object is made here, so procRefreshData shows its values unless the
        ' caller puts another object into the public CIIDataEdited before the form loads.
        CIIDataEdited = New clsDRCIIData(VesselConnectionString)
    End Sub

    ''' <summary>
    ''' flagCanClose works as a switch. When it is False, as for the Cancel button or the close box,
    ''' the close flips it to True and goes ahead without the splash. When cbtOK_Click has set it
    ''' True after a save, the SplashUpdated dialog is shown first. The close is allowed in both
    ''' branches.
    ''' </summary>
    Private Sub dlgCIIDataNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagCanClose = False Then
            flagCanClose = True
            e.Cancel = False
        Else
            My.Forms.SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub

    Private Sub dlgCIIDataNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim grf As Graphics = CreateGraphics()
        'change font size for lower res monitors
        If grf.DpiX = 96 Then
            FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            ' Every font is scaled by 100 / DpiX. At 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈
            ' 8.3 pt, and at 144 DPI about 6.9 pt. At exactly 96 DPI the designed sizes are kept.
            Font = New Font(Font.FontFamily, Font.Size * 100 / grf.DpiX)
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / grf.DpiX, FontStyle.Bold)
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / grf.DpiX)
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / grf.DpiX)
            cmbYear.Font = New Font(cmbYear.Font.FontFamily, cmbYear.Font.Size * 100 / grf.DpiX)
            txtGTDWT.Font = New Font(txtGTDWT.Font.FontFamily, txtGTDWT.Font.Size * 100 / grf.DpiX)
            txtRequiredCII.Font = New Font(txtRequiredCII.Font.FontFamily, txtRequiredCII.Font.Size * 100 / grf.DpiX)
            txtTargetedCII.Font = New Font(txtTargetedCII.Font.FontFamily, txtTargetedCII.Font.Size * 100 / grf.DpiX)
            txtVectorD1.Font = New Font(txtVectorD1.Font.FontFamily, txtVectorD1.Font.Size * 100 / grf.DpiX)
            txtVectorD2.Font = New Font(txtVectorD2.Font.FontFamily, txtVectorD2.Font.Size * 100 / grf.DpiX)
            txtVectorD3.Font = New Font(txtVectorD3.Font.FontFamily, txtVectorD3.Font.Size * 100 / grf.DpiX)
            txtVectorD4.Font = New Font(txtVectorD4.Font.FontFamily, txtVectorD4.Font.Size * 100 / grf.DpiX)
            FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object from CreateGraphics is only needed to read DpiX, so it is released
        ' here.
        grf.Dispose()
        ' Data is shown before the editors are locked. flagCanClose is reset after both steps, so
        ' a later Cancel or close box takes the no-splash branch of FormClosing.
        procRefreshData()
        procSetUpButtons()
        flagCanClose = False
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Only New, Edit and View are handled; any other flagOpenMode value, including Delete or
    ''' Nothing, leaves ReadOnly as set in the designer. Edit differs from New only by locking the
    ''' year, which is the field New mode checks for an existing record.
    ''' </summary>
    Private Sub procSetUpButtons()
        Select Case flagOpenMode
            Case "New"
                cmbYear.ReadOnly = False
                txtGTDWT.ReadOnly = False
                txtRequiredCII.ReadOnly = False
                txtTargetedCII.ReadOnly = False
                txtVectorD1.ReadOnly = False
                txtVectorD2.ReadOnly = False
                txtVectorD3.ReadOnly = False
                txtVectorD4.ReadOnly = False
            Case "Edit"
                cmbYear.ReadOnly = True
                txtGTDWT.ReadOnly = False
                txtRequiredCII.ReadOnly = False
                txtTargetedCII.ReadOnly = False
                txtVectorD1.ReadOnly = False
                txtVectorD2.ReadOnly = False
                txtVectorD3.ReadOnly = False
                txtVectorD4.ReadOnly = False
            Case "View"
                cmbYear.ReadOnly = True
                txtGTDWT.ReadOnly = True
                txtRequiredCII.ReadOnly = True
                txtTargetedCII.ReadOnly = True
                txtVectorD1.ReadOnly = True
                txtVectorD2.ReadOnly = True
                txtVectorD3.ReadOnly = True
                txtVectorD4.ReadOnly = True
        End Select
    End Sub
    ''' <summary>
    ''' Capacity is shown with one decimal, while the CII values and the four factors are shown with
    ''' three, e.g. 3.14159 shows as 3.142. Clearing the errors first removes markers left by
    ''' earlier validation.
    ''' </summary>
    Private Sub procRefreshData()
        provErrEntry.ClearErrors()
        With CIIDataEdited
            cmbYear.EditValue = .CIIYear.ToString
            txtGTDWT.EditValue = .CIICapacity.ToString("F1")
            txtRequiredCII.EditValue = .CIIRequired.ToString("F3")
            txtTargetedCII.EditValue = .CIITargeted.ToString("F3")
            txtVectorD1.EditValue = .CIID1factor.ToString("F3")
            txtVectorD2.EditValue = .CIID2factor.ToString("F3")
            txtVectorD3.EditValue = .CIID3factor.ToString("F3")
            txtVectorD4.EditValue = .CIID4factor.ToString("F3")
            cmbYear.Select()
        End With
    End Sub

#Region "ValidatingControls"
    ''' <summary>
    ''' Puts an error text on provErrEntry for an empty combo and clears it otherwise;
    ''' funIsInvalidField later reads that text to block saving.
    ''' </summary>
    Private Sub procValidateCmbNoEmptyDX(myCmb As ComboBoxEdit, cancel_event As Boolean)
        If myCmb.Text.Length = 0 Then cancel_event = True
        If cancel_event = True Then
            provErrEntry.SetError(myCmb, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myCmb, "")
        End If
    End Sub
    ''' <summary>
    ''' Text that IsNumeric rejects gets the numeric error. Otherwise the value is compared with the
    ''' bounds as singles, where "n" means no bound on that side. For example, 120 with bounds "0"
    ''' and "99" gets "Values outside range: 0 and 99", and -1 fails the lower bound.
    ''' </summary>
    Private Sub procValidateTxtNumericInRangeDX(myTextBox As TextEdit, cancel_event As Boolean, myMinValue As String, myMaxValue As String)
        If Not IsNumeric(myTextBox.Text) Then cancel_event = True
        If cancel_event = True Then
            provErrEntry.SetError(myTextBox, "Numeric values only !")
        ElseIf myMinValue <> "n" AndAlso modCom.StrToSng(myTextBox.Text) < modCom.StrToSng(myMinValue) OrElse
            myMaxValue <> "n" AndAlso modCom.StrToSng(myTextBox.Text) > modCom.StrToSng(myMaxValue) Then
            provErrEntry.SetError(myTextBox, "Values outside range: " & myMinValue & " and " & myMaxValue)
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub
    ''' <summary>
    ''' A non-empty error text converts to True through its nonzero length. The message repeats that
    ''' text, and focus goes back to the field so the user can correct it.
    ''' </summary>
    Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Moving focus into each editor and straight out to btnHelp raises that editor's Validating
    ''' event, so provErrEntry holds fresh error text for it. The checks run in form order and stop
    ''' at the first bad field, so later fields are not re-validated on that pass.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        'each control must lost focus in order to activate change value and reset changes
        cmbYear.Focus() : btnHelp.Focus()
        If funIsInvalidField(cmbYear) Then Return False
        txtGTDWT.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtGTDWT) Then Return False
        txtRequiredCII.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtRequiredCII) Then Return False
        txtTargetedCII.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtTargetedCII) Then Return False
        txtVectorD1.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtVectorD1) Then Return False
        txtVectorD2.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtVectorD2) Then Return False
        txtVectorD3.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtVectorD3) Then Return False
        txtVectorD4.Focus() : btnHelp.Focus()
        If funIsInvalidField(txtVectorD4) Then Return False
        Return True
    End Function

    Private Sub cmbYear_Validating(sender As Object, e As CancelEventArgs) Handles cmbYear.Validating
        Dim myCmb As ComboBoxEdit = CType(sender, ComboBoxEdit)
        procValidateCmbNoEmptyDX(myCmb, e.Cancel)
    End Sub
    ''' <summary>
    ''' Capacity accepts 0 to 99000; the CII values and the factor handlers below all use 0 to 99.
    ''' </summary>
    Private Sub txtGTDWT_Validating(sender As Object, e As CancelEventArgs) Handles txtGTDWT.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99000")
    End Sub
    Private Sub txtRequiredCII_Validating(sender As Object, e As CancelEventArgs) Handles txtRequiredCII.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
    Private Sub txtTargetedCII_Validating(sender As Object, e As CancelEventArgs) Handles txtTargetedCII.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
    Private Sub txtVectorD1_Validating(sender As Object, e As CancelEventArgs) Handles txtVectorD1.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
    Private Sub txtVectorD2_Validating(sender As Object, e As CancelEventArgs) Handles txtVectorD2.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
    Private Sub txtVectorD3_Validating(sender As Object, e As CancelEventArgs) Handles txtVectorD3.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
    Private Sub txtVectorD4_Validating(sender As Object, e As CancelEventArgs) Handles txtVectorD4.Validating
        Dim myTextBox As TextEdit = CType(sender, TextEdit)
        procValidateTxtNumericInRangeDX(myTextBox, e.Cancel, "0", "99")
    End Sub
#End Region

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        Close()
    End Sub
    ''' <summary>
    ''' intResult stays 0 when validation fails or when the mode is neither New nor Edit, which
    ''' leads to the Database not updated message. Only a result of 1 sets flagCanClose and closes
    ''' the form.
    ''' </summary>
    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim intResult As Integer = 0
        If funValidateControls() = True Then

            'now update object property from controls
            With CIIDataEdited
                ' CInt and CSng convert editor values that have just passed the range and numeric
                ' checks.
                .CIIYear = CInt(cmbYear.EditValue)
                .CIICapacity = CSng(txtGTDWT.EditValue)
                .CIIRequired = CSng(txtRequiredCII.EditValue)
                .CIITargeted = CSng(txtTargetedCII.EditValue)
                .CIID1factor = CSng(txtVectorD1.EditValue)
                .CIID2factor = CSng(txtVectorD2.EditValue)
                .CIID3factor = CSng(txtVectorD3.EditValue)
                .CIID4factor = CSng(txtVectorD4.EditValue)

                Select Case flagOpenMode
                    Case "New" 'do record not exist check
                        ' If the year is already stored for the vessel, the insert is skipped and
                        ' -2 is set.
                        If .IsCIIYear(.CIIYear, .ConnectionString) = False Then
                            intResult = .UpdateNew(False, "")
                            If intResult = 1 Then
                                ' The parent frame is looked up by the vessel IMO number plus
                                ' CIIDataManager. Storing the saved ItemStamp and setting
                                ' MustRefresh tell that frame's dbgCIIData entry which item to
                                ' select and that it must refresh.
                                frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey = .ItemStamp
                                frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh = True
                            Else
                                ' A result other than 1 shows this message. The Select Case below
                                ' then shows a second message chosen by the returned value.
                                XtraMessageBox.Show("CII data not added. Year already in database.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh = False
                            End If
                        Else
                            intResult = -2
                        End If
                    Case "Edit"
                        ' Edit does no existence check of its own, and any result other than 1
                        ' leaves the form open.
                        intResult = .UpdateEdit(False, "")
                        If intResult = 1 Then
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh = True
                        Else
                            XtraMessageBox.Show("CII data not updated.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(VesselIMONo & "CIIDataManager").ItemSelectedKeys("dbgCIIData").MustRefresh = False
                        End If
                End Select

            End With
        End If

        ' There are messages for 0, -1 and -2. Any other value except 1 shows nothing, and the
        ' dialog stays open.
        Select Case intResult
            Case 1 : flagCanClose = True : Close()
            Case 0 : XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -1 : XtraMessageBox.Show("Year already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case -2 : XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    ''' <summary>
    ''' Help follows the main form's settings: viewer window or browser, on-line or local files, and
    ''' English or Polish page. Any other language leaves the viewer's HelpFile unset, and the
    ''' browser branch then opens nothing.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' When ManageFrame refuses to open another frame, the Else branch shows the Can't
                ' open more windows message instead.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp As New frmHelp
                    frmHelp.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local files when
                            ' TestInternetConnection fails; the browser branch below makes no such
                            ' check.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection() = False Then 'no internet connection
                                frmHelp.HelpFilesLocation = "Local server" 'set Local server files
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : frmHelp.HelpFile = "3980_CIIDataNewEditDelete.html"
                                Case "Polish" : frmHelp.HelpFile = "3980_CIIDataNewEditDeletePOL.html"
                            End Select
                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English" : frmHelp.HelpFile = "3980_CIIDataNewEditDelete.html"
                                Case "Polish" : frmHelp.HelpFile = "3980_CIIDataNewEditDeletePOL.html"
                            End Select
                    End Select
                    frmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3980_CIIDataNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3980_CIIDataNewEditDeletePOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory and file name are joined without a
                                ' separator, so HelpDirectoryLocal has to end with one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3980_CIIDataNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3980_CIIDataNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
