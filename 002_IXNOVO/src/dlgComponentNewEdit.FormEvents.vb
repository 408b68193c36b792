' Runs the life cycle of a dialog that creates or edits a component record. On load it adapts
' fonts to the screen DPI, restores the saved size, fills six lookup lists, loads the component
' and sets up the buttons, and only then clears the loading flag. The closing and closed handlers
' share flagCanClose and flagOpenMode. The closed handler stores the form size and reports the
' close to frmZALVINIA.ZALVINIA.ManageFrame under a key made from "COMDLG" and Vessel.ItemStamp.
' The help button picks a viewer, a location and a language-specific page from settings on
' frmZALVINIA.ZALVINIA, and Cancel just closes the form so the same closing path runs.
Partial Public Class dlgComponentNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub dlgComponentNewEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A Graphics object is created only to read the horizontal DPI of the form's display; it
        ' is released by the Dispose call after the font work.
        Dim graphics As System.Drawing.Graphics
        graphics = Me.CreateGraphics()
        If graphics.DpiX = 96 Then '96dpi=100% normal font size
            ' At the normal DPI no sizes change: the border is fixed and only five value fields
            ' are switched to bold at their current size.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

            ' Creating a new Font with an explicit style replaces the whole font, so the family
            ' and size are copied from the control's existing font.
            txtComponentNumberPrefix.Font = New System.Drawing.Font(txtComponentNumberPrefix.Font.FontFamily, txtComponentNumberPrefix.Font.Size, System.Drawing.FontStyle.Bold)
            spinComponentNumberSufix.Font = New System.Drawing.Font(spinComponentNumberSufix.Font.FontFamily, spinComponentNumberSufix.Font.Size, System.Drawing.FontStyle.Bold)
            memoComponentTitleUni.Font = New System.Drawing.Font(memoComponentTitleUni.Font.FontFamily, memoComponentTitleUni.Font.Size, System.Drawing.FontStyle.Bold)
            memoComponentTitleEng.Font = New System.Drawing.Font(memoComponentTitleEng.Font.FontFamily, memoComponentTitleEng.Font.Size, System.Drawing.FontStyle.Bold)
            spinInStock.Font = New System.Drawing.Font(spinInStock.Font.FontFamily, spinInStock.Font.Size, System.Drawing.FontStyle.Bold)
        Else

            ' Every size in this branch is multiplied by 100 / DpiX, which shrinks text on denser
            ' screens; for example, at 120 DPI a 9 pt font becomes 9 * 100 / 120 = 7.5 pt.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, Me.Font.Size * 100 / graphics.DpiX)
            ' The two-argument Font constructor gives a regular style, so bold is passed again
            ' wherever a control must stay bold; the buttons and labels below come out regular.
            lblHeader.Font = New System.Drawing.Font(lblHeader.Font.FontFamily, lblHeader.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)

            cbtTransactionsHistory.Font = New System.Drawing.Font(cbtTransactionsHistory.Font.FontFamily, cbtTransactionsHistory.Font.Size * 100 / graphics.DpiX)
            cbtOK.Font = New System.Drawing.Font(cbtOK.Font.FontFamily, cbtOK.Font.Size * 100 / graphics.DpiX)
            cbtCancel.Font = New System.Drawing.Font(cbtCancel.Font.FontFamily, cbtCancel.Font.Size * 100 / graphics.DpiX)

            ' The same five value fields that are bolded in the normal-DPI branch are scaled here
            ' and kept bold.
            txtComponentNumberPrefix.Font = New System.Drawing.Font(txtComponentNumberPrefix.Font.FontFamily, txtComponentNumberPrefix.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)
            spinComponentNumberSufix.Font = New System.Drawing.Font(spinComponentNumberSufix.Font.FontFamily, spinComponentNumberSufix.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)
            spinRunHours.Font = New System.Drawing.Font(spinRunHours.Font.FontFamily, spinRunHours.Font.Size * 100 / graphics.DpiX)
            txtCodeNumber.Font = New System.Drawing.Font(txtCodeNumber.Font.FontFamily, txtCodeNumber.Font.Size * 100 / graphics.DpiX)
            txtOwnerNumber.Font = New System.Drawing.Font(txtOwnerNumber.Font.FontFamily, txtOwnerNumber.Font.Size * 100 / graphics.DpiX)
            memoComponentTitleUni.Font = New System.Drawing.Font(memoComponentTitleUni.Font.FontFamily, memoComponentTitleUni.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)
            memoComponentTitleEng.Font = New System.Drawing.Font(memoComponentTitleEng.Font.FontFamily, memoComponentTitleEng.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)
            cmbManufacturer.Font = New System.Drawing.Font(cmbManufacturer.Font.FontFamily, cmbManufacturer.Font.Size * 100 / graphics.DpiX)
            cmbDevice.Font = New System.Drawing.Font(cmbDevice.Font.FontFamily, cmbDevice.Font.Size * 100 / graphics.DpiX)
            cmbComponentType.Font = New System.Drawing.Font(cmbComponentType.Font.FontFamily, cmbComponentType.Font.Size * 100 / graphics.DpiX)
            chkIsRunHours.Font = New System.Drawing.Font(chkIsRunHours.Font.FontFamily, chkIsRunHours.Font.Size * 100 / graphics.DpiX)
            chkCriticalEquipment.Font = New System.Drawing.Font(chkCriticalEquipment.Font.FontFamily, chkCriticalEquipment.Font.Size * 100 / graphics.DpiX)
            chkIsSpareComponent.Font = New System.Drawing.Font(chkIsSpareComponent.Font.FontFamily, chkIsSpareComponent.Font.Size * 100 / graphics.DpiX)
            spinInStock.Font = New System.Drawing.Font(spinInStock.Font.FontFamily, spinInStock.Font.Size * 100 / graphics.DpiX, System.Drawing.FontStyle.Bold)
            chkExpiry.Font = New System.Drawing.Font(chkExpiry.Font.FontFamily, chkExpiry.Font.Size * 100 / graphics.DpiX)
            dtpExpiry.Font = New System.Drawing.Font(dtpExpiry.Font.FontFamily, dtpExpiry.Font.Size * 100 / graphics.DpiX)
            spinMinInStock.Font = New System.Drawing.Font(spinMinInStock.Font.FontFamily, spinMinInStock.Font.Size * 100 / graphics.DpiX)
            cmbUnit.Font = New System.Drawing.Font(cmbUnit.Font.FontFamily, cmbUnit.Font.Size * 100 / graphics.DpiX)
            spinMaxInStock.Font = New System.Drawing.Font(spinMaxInStock.Font.FontFamily, spinMaxInStock.Font.Size * 100 / graphics.DpiX)
            cmbLocation.Font = New System.Drawing.Font(cmbLocation.Font.FontFamily, cmbLocation.Font.Size * 100 / graphics.DpiX)
            txtCatalogueNumber.Font = New System.Drawing.Font(txtCatalogueNumber.Font.FontFamily, txtCatalogueNumber.Font.Size * 100 / graphics.DpiX)
            spinCataloguePrice.Font = New System.Drawing.Font(spinCataloguePrice.Font.FontFamily, spinCataloguePrice.Font.Size * 100 / graphics.DpiX)
            memoCatalogueDetails.Font = New System.Drawing.Font(memoCatalogueDetails.Font.FontFamily, memoCatalogueDetails.Font.Size * 100 / graphics.DpiX)
            cmbDrawing.Font = New System.Drawing.Font(cmbDrawing.Font.FontFamily, cmbDrawing.Font.Size * 100 / graphics.DpiX)

            ' The numbered labels are scaled like the other controls, with no style given, so they
            ' also end up regular.
            LabelControl1.Font = New System.Drawing.Font(LabelControl1.Font.FontFamily, LabelControl1.Font.Size * 100 / graphics.DpiX)
            LabelControl2.Font = New System.Drawing.Font(LabelControl2.Font.FontFamily, LabelControl2.Font.Size * 100 / graphics.DpiX)
            LabelControl3.Font = New System.Drawing.Font(LabelControl3.Font.FontFamily, LabelControl3.Font.Size * 100 / graphics.DpiX)
            LabelControl4.Font = New System.Drawing.Font(LabelControl4.Font.FontFamily, LabelControl4.Font.Size * 100 / graphics.DpiX)
            LabelControl5.Font = New System.Drawing.Font(LabelControl5.Font.FontFamily, LabelControl5.Font.Size * 100 / graphics.DpiX)
            LabelControl6.Font = New System.Drawing.Font(LabelControl6.Font.FontFamily, LabelControl6.Font.Size * 100 / graphics.DpiX)
            LabelControl7.Font = New System.Drawing.Font(LabelControl7.Font.FontFamily, LabelControl7.Font.Size * 100 / graphics.DpiX)
            LabelControl8.Font = New System.Drawing.Font(LabelControl8.Font.FontFamily, LabelControl8.Font.Size * 100 / graphics.DpiX)
            LabelControl14.Font = New System.Drawing.Font(LabelControl14.Font.FontFamily, LabelControl14.Font.Size * 100 / graphics.DpiX)
            LabelControl15.Font = New System.Drawing.Font(LabelControl15.Font.FontFamily, LabelControl15.Font.Size * 100 / graphics.DpiX)
            LabelControl16.Font = New System.Drawing.Font(LabelControl16.Font.FontFamily, LabelControl16.Font.Size * 100 / graphics.DpiX)


            ' The border is fixed in both branches; here it is set after all the font changes.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' The Graphics object is disposed as soon as DpiX is no longer needed.
        graphics.Dispose()

        GetFormSize(Me, True) 'it must be after re-fonting and before getting data

        ' All six lookup lists are reloaded before the component's data is fetched.
        procReloadCmbManufacturers()
        procReloadCmbDevices()
        procReloadCmbComponentTypes()
        procReloadCmbUnits()
        procReloadCmbLocations()
        ReloadCmbDrawings()

        ' Component data is read after the lists are filled, and button setup follows the data.
        procGetComponentData()
        procSetUpButtons()
        ' The flag is cleared only after every reload and the data fill have run, so any code that
        ' tests it during those steps still sees loading in progress.
        flagLoadingData = False
    End Sub

    ''' <summary>
    ''' Each time this dialog loses focus, the frmZALVINIA form is redrawn.
    ''' </summary>
    Private Sub dlgComponentNewEdit_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        frmZALVINIA.Refresh()
    End Sub

    ''' <summary>
    ''' FormClosed runs after FormClosing has allowed the close, so the size is saved and the frame
    ''' is released on every close path, including Cancel.
    ''' </summary>
    Private Sub dlgComponentNewEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveFormSize(Me, Nothing)

        ' The frame key combines the "COMDLG" prefix with Vessel.ItemStamp, and the open mode is
        ' passed along; the Boolean result is stored in flagCanClose.
        flagCanClose = frmZALVINIA.ZALVINIA.ManageFrame("Close", "COMDLG" & Vessel.ItemStamp, 1, flagOpenMode)
    End Sub

    ''' <summary>
    ''' In "View" mode nothing is changed here and the event's default Cancel value stands.
    ''' </summary>
    Private Sub dlgComponentNewEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode <> "View" Then
            ' When flagCanClose is False, it is set to True and the form closes without the
            ' splash. When it is True, the SplashUpdated dialog is shown modally first. Both paths
            ' let the close proceed.
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                ' ShowDialog blocks until the splash is dismissed, so the close continues only
                ' after that.
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' The viewer setting selects between the in-app help form and the system's default handler for
    ''' a page address or path; any other value does nothing.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"
                ' The help form opens only if ManageFrame grants a "Help" frame in "View" mode;
                ' otherwise the user is told no more windows can be opened.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    Dim DBHelpForm As New frmHelp
                    DBHelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    DBHelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    ' The online base address is built from the configured directory with a fixed
                    ' prefix and a trailing slash, while the local directory is passed through
                    ' unchanged.
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' If the online location is configured but the connection test fails,
                            ' the help form falls back to the local server.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                DBHelpForm.HelpFilesLocation = "Local server"
                            Else
                                DBHelpForm.HelpFilesLocation = "On-line"
                            End If
                            ' The English and Polish pages differ only by a suffix; for any other
                            ' language no HelpFile is assigned and the form is shown without one.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    DBHelpForm.HelpFile = "9010_ComponentsNewEditDelete.html"
                                Case "Polish"
                                    DBHelpForm.HelpFile = "9010_ComponentsNewEditDeletePOL.html"
                            End Select
                        ' The local-server choice skips the connection test and uses the same page
                        ' names as the online choice.
                        Case "Local server"
                            DBHelpForm.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    DBHelpForm.HelpFile = "9010_ComponentsNewEditDelete.html"
                                Case "Polish"
                                    DBHelpForm.HelpFile = "9010_ComponentsNewEditDeletePOL.html"
                            End Select
                    End Select
                    DBHelpForm.Show()
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ' In browser mode there is no frame check and no connectivity fallback; Process.Start
            ' opens the address or local path directly.
            Case "Web browser"
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9010_ComponentsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/9010_ComponentsNewEditDeletePOL.html")
                        End Select
                    ' For local files, the page name is appended straight to HelpDirectoryLocal,
                    ' so that setting must already end with a path separator.
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9010_ComponentsNewEditDelete.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "9010_ComponentsNewEditDeletePOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Cancel only closes the form; FormClosing and FormClosed then run exactly as they do for any
    ''' other close.
    ''' </summary>
    Private Sub cbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtCancel.Click
        Me.Close()
    End Sub

End Class
