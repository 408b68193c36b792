' Handles the task dialog's load and close. Load scales fonts when the screen is not at 96 DPI,
' restores the saved size, fills the vessel and layout lists and loads the owning vessel. It then
' builds either a task series or a single clsTAHeader from flagEditSerie and flagOpenMode, and
' sets up the buttons from keys stored in a frame registered in frmZALVINIA.ZALVINIA. Closing may
' show SplashUpdated, then saves the size and closes that same frame. The frame key is
' "TADLGSerie" in series mode and "TADLG" plus the owner vessel stamp otherwise, and Load and
' FormClosed must use the same key.
Imports System.Globalization

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    'flagOwnerVesselItemStamp  - jesli edit lub view - to wlasciciel zadania
    'flagOwnerVesselItemStamp  - jesli new  - to statek , na ktorym zadanie zostanie utworzone

    Private Sub dlgTaskNewEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The grid clears its selection when the window is disposed, after its frame is closed below.
        flagLoadingData = True
        ' Select Case against this True value makes the first branch below match exactly when
        ' flagEditSerie is True.
        Dim OKConstant As Boolean = True

        ' Saves the size restored by GetFormSize in Load, before the frame is closed.
        SaveFormSize(Me, Nothing)
        Select Case flagEditSerie
            Case OKConstant
                ' Closes the frame whose selected keys Load read in series mode.
                frmZALVINIA.ZALVINIA.ManageFrame("Close", "TADLGSerie", 1, flagOpenMode)
            Case Else
                frmZALVINIA.ZALVINIA.ManageFrame("Close", "TADLG" & flagOwnerVesselItemStamp, 1, flagOpenMode)
        End Select
    End Sub

    ''' <summary>
    ''' In View mode nothing happens here. Otherwise the close always goes ahead, and SplashUpdated
    ''' is shown only if flagCanClose is already True. If the flag is still False, as Load leaves
    ''' it, the close skips the splash and sets the flag.
    ''' </summary>
    Private Sub dlgTaskNewEdit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If flagOpenMode <> "View" Then
            If flagCanClose = False Then
                flagCanClose = True
                e.Cancel = False
            Else
                SplashUpdated.ShowDialog(Me)
                e.Cancel = False
            End If
        End If

    End Sub


    Private Sub dlgTaskNewEdit_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim OKConstant As Boolean = True

        Dim lgrAux As Graphics

        lgrAux = Me.CreateGraphics()
        If lgrAux.DpiX <> 96 Then

            ' Shrinks the font by 100/DpiX. For example, a 9 pt font at 120 DPI becomes 9*100/120
            ' = 7.5 pt.
            Me.Font = New Font(Me.Font.FontFamily, (Me.Font.Size * 100 / lgrAux.DpiX))

            ' This menu uses 96/DpiX instead, so at 120 DPI a 9 pt font becomes 7.2 pt.
            popmnuRealization.Font = New Font(popmnuRealization.Font.FontFamily, (popmnuRealization.Font.Size * 96 / lgrAux.DpiX))

            ' New Font(family, size) alone gives a regular font, so controls that must stay bold
            ' pass FontStyle.Bold again.
            lblHeader.Font = New Font(lblHeader.Font.FontFamily, (lblHeader.Font.Size * 100 / lgrAux.DpiX), FontStyle.Bold)

            gboxTaskInformation.AppearanceCaption.Font = New Font(gboxTaskInformation.AppearanceCaption.Font.FontFamily, (gboxTaskInformation.AppearanceCaption.Font.Size * 100 / lgrAux.DpiX), FontStyle.Bold)

            tabDocuments.Appearance.Font = New Font(tabDocuments.Appearance.Font.FontFamily, (tabDocuments.Appearance.Font.Size * 100 / lgrAux.DpiX))
            tabDocuments.Font = New Font(tabDocuments.Font.FontFamily, (tabDocuments.Font.Size * 100 / lgrAux.DpiX))


            cbtNewEnclosure.Font = New Font(cbtNewEnclosure.Font.FontFamily, (cbtNewEnclosure.Font.Size * 100 / lgrAux.DpiX))
            cbtEditEnclosure.Font = New Font(cbtEditEnclosure.Font.FontFamily, (cbtEditEnclosure.Font.Size * 100 / lgrAux.DpiX))
            cbtDeleteEnclosure.Font = New Font(cbtDeleteEnclosure.Font.FontFamily, (cbtDeleteEnclosure.Font.Size * 100 / lgrAux.DpiX))
            cbtViewEnclosure.Font = New Font(cbtViewEnclosure.Font.FontFamily, (cbtViewEnclosure.Font.Size * 100 / lgrAux.DpiX))

            cbtTaskForward.Font = New Font(cbtTaskForward.Font.FontFamily, (cbtTaskForward.Font.Size * 100 / lgrAux.DpiX))
            cbtTaskBackToOwner.Font = New Font(cbtTaskBackToOwner.Font.FontFamily, (cbtTaskBackToOwner.Font.Size * 100 / lgrAux.DpiX))

            cbtBackToRealization.Font = New Font(cbtBackToRealization.Font.FontFamily, (cbtBackToRealization.Font.Size * 100 / lgrAux.DpiX))
            cbtSaveScenario.Font = New Font(cbtSaveScenario.Font.FontFamily, (cbtSaveScenario.Font.Size * 100 / lgrAux.DpiX))
            cbtLoadScenario.Font = New Font(cbtLoadScenario.Font.FontFamily, (cbtLoadScenario.Font.Size * 100 / lgrAux.DpiX))
            cbtPrint.Font = New Font(cbtPrint.Font.FontFamily, (cbtPrint.Font.Size * 100 / lgrAux.DpiX))
            cbtOK.Font = New Font(cbtOK.Font.FontFamily, (cbtOK.Font.Size * 100 / lgrAux.DpiX))
            cbtCancel.Font = New Font(cbtCancel.Font.FontFamily, (cbtCancel.Font.Size * 100 / lgrAux.DpiX))

            cmbVessels.Font = New Font(cmbVessels.Font.FontFamily, (cmbVessels.Font.Size * 100 / lgrAux.DpiX))
            lblTaskLocation.Font = New Font(lblTaskLocation.Font.FontFamily, (lblTaskLocation.Font.Size * 100 / lgrAux.DpiX), FontStyle.Bold)
            cmbTaskLayoutName.Font = New Font(cmbTaskLayoutName.Font.FontFamily, (cmbTaskLayoutName.Font.Size * 100 / lgrAux.DpiX))

            txtTaskNumber.Font = New Font(txtTaskNumber.Font.FontFamily, (txtTaskNumber.Font.Size * 100 / lgrAux.DpiX), FontStyle.Bold)
            txtTaskTitle.Font = New Font(txtTaskTitle.Font.FontFamily, (txtTaskTitle.Font.Size * 100 / lgrAux.DpiX), FontStyle.Bold)

            cmbTaskUrgency.Font = New Font(cmbTaskUrgency.Font.FontFamily, (cmbTaskUrgency.Font.Size * 100 / lgrAux.DpiX))

            ' Both DPI branches fix the border style, so the user cannot resize the form.
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Else
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
        End If
        ' The Graphics object was only needed to read DpiX.
        lgrAux.Dispose()

        Call GetFormSize(Me, True)

        ' Starts each opening with the flag False, which decides the first branch in FormClosing.
        flagCanClose = False
        Call procReloadCmbVessels()
        Call procReloadCmbLayouts()

        ' Vessel must be loaded here, because both clsTAHeader constructors below take it and the
        ' spell-checker language is read from it.
        Vessel.LoadByItemStamp(flagOwnerVesselItemStamp)
        Select Case flagOpenMode
            Case "New"
                Me.Text = "Manage Task - New"
            Case "Edit"
                Me.Text = "Manage Task - Edit"
            Case "View"
                Me.Text = "Manage Task - View"
        End Select

        ' Series mode. The series is loaded by clipping name, and the button keys come from the
        ' "TADLGSerie" frame.
        Select Case flagEditSerie
            Case OKConstant
                Select Case flagOpenMode
                    Case "New"
                        ' A new series has no clipping name yet, so an empty one is passed.
                        Call procLoadTaskSerie(flagOpenMode, "")
                    Case Else
                        Call procLoadTaskSerie(flagOpenMode, flagEditSerieClippingName)
                End Select

                Call procRefreshData(False, True)
                ' Assumes the "TADLGSerie" frame already exists and holds selected-key entries for
                ' dbgTaskItems, dbgTaskEnclosures and dbgTaskDocuments.
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames.Item("TADLGSerie").ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey)
            Case Else
                Select Case flagOpenMode
                    Case "New"
                        ' A new task is built with an empty item stamp through a different
                        ' constructor, which also takes the DBSystem object.
                        TaskEdited = New clsTAHeader(Vessel, "", frmZALVINIA.ZALVINIA.DBSystem, flagDatabaseConectionString, flagVesselsConnectionString, flagDocumentsPath, False)
                    Case Else
                        TaskEdited = New clsTAHeader(Vessel, flagTaskEditedItemStamp, flagDocumentsPath, flagDatabaseConectionString, flagVesselsConnectionString)
                End Select

                Call procRefreshData(False, True)
                ' Reads the keys from the same "TADLG" plus owner stamp frame that FormClosed
                ' closes.
                Call procSetUpButtons(frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames.Item("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys.Item("dbgTaskDocuments").ItemKey)
        End Select
        ' Sets the spell checker's culture from the vessel's database language. Any value other
        ' than "Polish" or "English" leaves the culture unchanged.
        Select Case Vessel.VesselStatus.DBLanguage

            Case "Polish"
                Dim cultPOL As New CultureInfo("pl-PL")
                SpellCheckerPOL.Culture = cultPOL
            Case "English"
                Dim cultEng As New CultureInfo("en-US")
                SpellCheckerPOL.Culture = cultEng


        End Select


        ' The timer starts only after all data and buttons are loaded.
        timInProgress.Enabled = True
    End Sub
End Class
