' A dialog for creating or editing one cargo record with its name, unit and remarks. On load it
' scales fonts for non-96 DPI screens and copies the fields of CargoEdited into the editors. The
' name and unit boxes are checked for emptiness through the error provider. OK forces that check,
' writes the editors back into CargoEdited, then calls UpdateNew or UpdateEdit according to
' flagOpenMode; on success it stores the item stamp in the cargoes manager frame keyed by
' flagOwnerVesselIMONo. The public flags are read here but never set by this class, except
' flagCanClose.
Imports DevExpress.XtraEditors

Public Class dlgCargoNewEdit
    ''' <summary>
    ''' Decides the FormClosing branch: when False the close goes through silently and the flag
    ''' flips to True; when True SplashUpdated is shown first. Closing is never cancelled in either
    ''' case.
    ''' </summary>
    Public flagCanClose As Boolean = False
    ''' <summary>
    ''' Only "New" and "Edit" trigger a save; any other mode leaves ret_code at 0 and OK just warns
    ''' that the database was not updated.
    ''' </summary>
    Public flagOpenMode, flagOwnerVesselIMONo, flagDBSystem As String
    ''' <summary>
    ''' Read only by Cancel, which refreshes frmCargoesManager after closing when this is True.
    ''' </summary>
    Public flagRefreshRequired As Boolean

    ''' <summary>
    ''' Read by procRefreshData and written back by OK before the database call, so its fields
    ''' change even when the update then fails.
    ''' </summary>
    Public CargoEdited As New clsCargo("")

    ''' <summary>
    ''' A successful OK sets flagCanClose to True first, so the splash appears only after a save;
    ''' Cancel or the window close button reaches here with the False set in Load.
    ''' </summary>
    Private Sub dlgCargoNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not flagCanClose Then
            flagCanClose = True
            e.Cancel = False
        Else
            SplashUpdated.ShowDialog(Me)
            e.Cancel = False
        End If
    End Sub


    Private Sub dlgCargoNewEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' At 96 DPI fonts are kept; otherwise each size is multiplied by 100/DpiX, so at 120 DPI a
        ' 10 pt font becomes 10*100/120, about 8.33 pt. The header keeps its bold style.
        Dim formGraphics As System.Drawing.Graphics = Me.CreateGraphics
        If formGraphics.DpiX = 96 Then
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 100 / formGraphics.DpiX)
            Me.lblHeader.Font = New Font(Me.lblHeader.Font.FontFamily, Me.lblHeader.Font.Size * 100 / formGraphics.DpiX, FontStyle.Bold)
            Me.cbtOK.Font = New Font(Me.cbtOK.Font.FontFamily, Me.cbtOK.Font.Size * 100 / formGraphics.DpiX)
            Me.cbtCancel.Font = New Font(Me.cbtCancel.Font.FontFamily, Me.cbtCancel.Font.Size * 100 / formGraphics.DpiX)
            Me.txtCargoName.Font = New Font(Me.txtCargoName.Font.FontFamily, Me.txtCargoName.Font.Size * 100 / formGraphics.DpiX)
            Me.txtCargoUnit.Font = New Font(Me.txtCargoUnit.Font.FontFamily, Me.txtCargoUnit.Font.Size * 100 / formGraphics.DpiX)
            Me.memRemarksDX.Font = New Font(Me.memRemarksDX.Font.FontFamily, Me.memRemarksDX.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl1.Font = New Font(Me.LabelControl1.Font.FontFamily, Me.LabelControl1.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl2.Font = New Font(Me.LabelControl2.Font.FontFamily, Me.LabelControl2.Font.Size * 100 / formGraphics.DpiX)
            Me.LabelControl3.Font = New Font(Me.LabelControl3.Font.FontFamily, Me.LabelControl3.Font.Size * 100 / formGraphics.DpiX)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics from CreateGraphics is disposed by the caller, so it is released here once
        ' the DPI has been read.
        formGraphics.Dispose()

        ' Reset on every load so a reopened dialog starts in the silent close state.
        flagCanClose = False

        Call procRefreshData()
    End Sub

    Private Sub procRefreshData()
        ' Clears error marks left from an earlier session; funIsInvalidField would otherwise block
        ' OK on stale errors.
        provErrEntry.ClearErrors()
        With CargoEdited
            txtCargoName.Text = .CargoName
            txtCargoUnit.Text = .CargoUnit
            memRemarksDX.Text = .Comments
            txtCargoName.Select()
        End With
    End Sub
    ''' <summary>
    ''' e.Cancel is passed ByRef so the helper can keep focus in the empty box.
    ''' </summary>
    Private Sub txtCargoName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCargoName.Validating
        Call procValidateTxtNoEmptyDX(txtCargoName, e.Cancel)
    End Sub
    Private Sub txtCargoUnit_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCargoUnit.Validating
        Call procValidateTxtNoEmptyDX(txtCargoUnit, e.Cancel)
    End Sub

    Private Sub procValidateTxtNoEmptyDX(myTextBox As DevExpress.XtraEditors.TextEdit, ByRef cancel_event As Boolean)
        ' Only zero length counts as empty, so a value of spaces passes.
        If myTextBox.Text.Length = 0 Then cancel_event = True
        If cancel_event Then
            provErrEntry.SetError(myTextBox, "Empty field not alowed !")
        Else
            provErrEntry.SetError(myTextBox, "")
        End If
    End Sub


    ''' <summary>
    ''' Does not re-check the value; it only reports the error text the Validating handlers left in
    ''' provErrEntry, shows it, and returns focus to the control.
    ''' </summary>
    Public Function funIsInvalidField(ByVal ValidatedControl As System.Windows.Forms.Control) As Boolean
        If provErrEntry.GetError(ValidatedControl).Length <> 0 Then
            XtraMessageBox.Show("Improper data entry !" & provErrEntry.GetError(ValidatedControl).ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValidatedControl.Focus()
            Return True
        Else
            Return False
        End If
    End Function

    Private Function funValidateControls() As Boolean
        ' Moving focus into the box and then to btnHelp makes the box lose focus and raise
        ' Validating, so an untouched empty field still gets its error before it is read.
        txtCargoName.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtCargoName) Then
            Return False
        End If

        txtCargoUnit.Focus()
        btnHelp.Focus()
        If funIsInvalidField(txtCargoUnit) Then
            Return False
        End If

        Return True
    End Function

    Private Sub cbtOK_Click(sender As Object, e As EventArgs) Handles cbtOK.Click
        ' Stays 0 when validation fails, so the "Database not updated" warning below also appears
        ' after the field error message.
        Dim ret_code As Integer = 0
        If funValidateControls() Then
            With CargoEdited
                .CargoName = txtCargoName.Text
                .CargoUnit = txtCargoUnit.Text
                .Comments = memRemarksDX.Text

                Select Case flagOpenMode
                    Case "New"
                        ' New records always start with Refers set to False.
                        .Refers = False
                        ret_code = .UpdateNew(flagDBSystem, True)
                        If ret_code = 1 Then
                            ' The frame key is the vessel IMO string followed by "CargoesManager";
                            ' storing ItemStamp with MustRefresh lets that list reselect the saved
                            ' cargo.
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Cargo not added.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' On failure the list is told not to refresh, and the return code is
                            ' still reported below.
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh = False
                        End If

                    Case "Edit"
                        ret_code = .UpdateEdit(flagDBSystem, True)
                        If ret_code = 1 Then
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").ItemKey = .ItemStamp
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh = True
                        Else
                            XtraMessageBox.Show("Cargo not updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            frmZALVINIA.ZALVINIA.Frames(flagOwnerVesselIMONo & "CargoesManager").ItemSelectedKeys("lstCargoes").MustRefresh = False
                        End If
                End Select
            End With
        End If

        ' 1 closes the dialog; 0, -1 and -2 show their warnings and keep it open for correction;
        ' any other value shows nothing.
        Select Case ret_code
            Case 1
                ' Set before Close so FormClosing shows SplashUpdated.
                flagCanClose = True
                Close()

            Case 0
                XtraMessageBox.Show("Database not updated !", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -1
                XtraMessageBox.Show("Cargo with specified name already exists. " &
                                  "Database not updated", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case -2
                XtraMessageBox.Show("Record not exist or duplicate entry ! " &
                                      "Database not updated", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Select
    End Sub

    Private Sub cbtCancel_Click(sender As Object, e As EventArgs) Handles cbtCancel.Click
        ' Both branches close; the only difference is the manager refresh, run after Close.
        If Not flagRefreshRequired Then
            Close()
        Else
            Close()
            frmCargoesManager.procRefreshData()
        End If
    End Sub

    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Dim myHelpWindow As frmHelp

        ' The help page is chosen by three settings: viewer, file location and language. An
        ' unlisted language leaves no file set or opened.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' ManageFrame limits open windows; when it refuses, only a message is shown.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    myHelpWindow = New frmHelp

                    ' The online directory is wrapped in the web prefix and a trailing slash so
                    ' HelpFile can be appended by the viewer.
                    myHelpWindow.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    myHelpWindow.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' Without an internet connection the online setting falls back to the
                            ' local copy of the same page.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                myHelpWindow.HelpFilesLocation = "Local server"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        myHelpWindow.HelpFile = "3900_DailyReportsCargoTypes.html"
                                    Case "Polish"
                                        myHelpWindow.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                                End Select
                            Else
                                myHelpWindow.HelpFilesLocation = "On-line"
                                Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                    Case "English"
                                        myHelpWindow.HelpFile = "3900_DailyReportsCargoTypes.html"
                                    Case "Polish"
                                        myHelpWindow.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                                End Select
                            End If

                        Case "Local server"
                            myHelpWindow.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    myHelpWindow.HelpFile = "3900_DailyReportsCargoTypes.html"
                                Case "Polish"
                                    myHelpWindow.HelpFile = "3900_DailyReportsCargoTypesPOL.html"
                            End Select
                    End Select

                    myHelpWindow.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' Pages open through the shell's default handler instead of the built-in viewer, with
            ' no ManageFrame window limit.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3900_DailyReportsCargoTypes.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/3900_DailyReportsCargoTypesPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' The local directory is joined with no separator, so
                                ' HelpDirectoryLocal must already end with one.
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3900_DailyReportsCargoTypes.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "3900_DailyReportsCargoTypesPOL.html")
                        End Select
                End Select
        End Select
    End Sub
End Class
