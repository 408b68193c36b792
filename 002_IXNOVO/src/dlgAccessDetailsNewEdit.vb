Imports DevExpress.XtraEditors
''' <summary>
''' Adds or edits one access point of the AccessDetails table: the frame and control it guards
''' and the access levels 0 to 9 that may use it. The access details window fills
''' AccessDetailsEdited and flagOpenMode, shows the dialog and reloads its grid when MustRefresh is
''' set.
''' </summary>
Public Class dlgAccessDetailsNewEdit

#Region "Declarations"
    Public flagCanClose As Boolean = False 'True = form could close
    ''' <summary>
    ''' "New" or "Edit".
    ''' </summary>
    Public flagOpenMode As String
    ''' <summary>
    ''' Loaded by the caller before the dialog shows. Its fields fill the controls, and the edited
    ''' values are written back to it on save.
    ''' </summary>
    Public AccessDetailsEdited As New clsLevelAccessDetails
#End Region

#Region "Form Events"
    Private Sub dlgAccessDetailsNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' After a save SplashUpdated is shown before closing.
        If flagCanClose Then Call SplashUpdated.ShowDialog(Me)
        e.Cancel = False
    End Sub

    Private Sub dlgAccessDetailsNewEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me.CreateGraphics
            If .DpiX <> 96 Then
                Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / .DpiX)
                Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / .DpiX, FontStyle.Bold)
            End If
        End With
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        ' Any earlier save state is dropped, so Cancel closes without the update splash.
        Me.flagCanClose = False
        Call Me.procRefreshData()
    End Sub
#End Region

#Region "Data procedures"
    Private Sub procRefreshData()
        Me.provErrEntry.ClearErrors()
        With Me.AccessDetailsEdited
            Me.txtDescription.Text = .Description
            Me.txtFrameName.Text = .FrameName
            Me.txtControlName.Text = .ControlName
            Me.txtAccessKey.Text = .AccessKey
            Me.chkL0.Checked = .L0
            Me.chkL1.Checked = .L1
            Me.chkL2.Checked = .L2
            Me.chkL3.Checked = .L3
            Me.chkL4.Checked = .L4
            Me.chkL5.Checked = .L5
            Me.chkL6.Checked = .L6
            Me.chkL7.Checked = .L7
            Me.chkL8.Checked = .L8
            Me.chkL9.Checked = .L9
        End With
        Me.txtDescription.Select()
    End Sub
#End Region

#Region "Data validation"
    ''' <summary>
    ''' The frame and control names are the keys GetAccessGranted looks the access point up by, so
    ''' neither may be empty; nor may the description the grid lists it by.
    ''' </summary>
    Private Function funValidateControls() As Boolean
        Me.provErrEntry.ClearErrors()
        For Each ValidatedControl As TextEdit In New TextEdit() {Me.txtDescription, Me.txtFrameName, Me.txtControlName}
            If ValidatedControl.Text.Trim.Length = 0 Then
                Me.provErrEntry.SetError(ValidatedControl, "Empty field not alowed !")
                XtraMessageBox.Show("Improper data entry !" & Me.provErrEntry.GetError(ValidatedControl), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValidatedControl.Focus()
                Return False
            End If
        Next
        Return True
    End Function
#End Region

#Region "Form command buttons"
    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").MustRefresh = False
        Me.Close()
    End Sub

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        Dim RecordsAffected As Integer = 0
        If Not Me.funValidateControls Then Exit Sub

        With Me.AccessDetailsEdited
            .Description = Me.txtDescription.Text
            .FrameName = Me.txtFrameName.Text
            .ControlName = Me.txtControlName.Text
            .AccessKey = Me.txtAccessKey.Text
            .L0 = Me.chkL0.Checked
            .L1 = Me.chkL1.Checked
            .L2 = Me.chkL2.Checked
            .L3 = Me.chkL3.Checked
            .L4 = Me.chkL4.Checked
            .L5 = Me.chkL5.Checked
            .L6 = Me.chkL6.Checked
            .L7 = Me.chkL7.Checked
            .L8 = Me.chkL8.Checked
            .L9 = Me.chkL9.Checked

            Select Case Me.flagOpenMode
                Case "New"
                    RecordsAffected = .UpdateNew(False, "")
                Case "Edit"
                    RecordsAffected = .UpdateEdit(False, "")
            End Select

            ' A saved record becomes the selected row and the grid is reloaded.
            If RecordsAffected = 1 Then
                frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey = .ItemStamp
                frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").MustRefresh = True
            Else
                frmZALVINIA.ZALVINIA.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").MustRefresh = False
            End If
        End With

        Select Case RecordsAffected
            Case 1 ' update succeeded
                Me.flagCanClose = True
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Case -1
                XtraMessageBox.Show("Access point already exists. Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! Database not updated", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                XtraMessageBox.Show("Database not updated !", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub
#End Region

End Class
