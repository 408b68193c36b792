' Drives the vessel daily-report window's menus, tree selection, search buttons and child-window
' launches. procSetUpButtonsMatrix turns four form flags into a Y/N code and sets each menu and
' search group from a fixed table: report loaded, edited, header or item selected, and ready to
' sync. procSetUpButtons then rechecks a few items against access rights. Selecting a tree node or
' choosing Refresh rebuilds DailyReport, reloads the graphic layer and monitoring data, and clears
' the item selection before rerunning procSetUpButtons, so button states follow the flags as they
' stand after the load. The options, voyages and ports windows open only when
' frmZALVINIA.ZALVINIA.ManageFrame returns True for a frame key built from the vessel's IMO
' number.
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils


Partial Public Class frmVessel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Interface Manager"

    ''' <summary>
    ''' Entry point for refreshing button states. The matrix runs first, then seven items are
    ''' rechecked with GetAccessGranted using this form's name, a menu key, the user's access level
    ''' and the vessels connection string. Each check runs only when the item is already enabled, so
    ''' access rights can turn a matrix-enabled item off but never enable one the matrix disabled.
    ''' </summary>
    Private Sub procSetUpButtons()

        ' Must come first, because the access checks below read the Enabled values the matrix has
        ' just written.
        Call procSetUpButtonsMatrix()

        If mnuNew.Enabled = True Then mnuNew.Enabled = GetAccessGranted("frmVessel", "mnuNew", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If mnuSplit.Enabled = True Then mnuSplit.Enabled = GetAccessGranted("frmVessel", "mnuSplit", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If mnuDelete.Enabled = True Then mnuDelete.Enabled = GetAccessGranted("frmVessel", "mnuDelete", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        ' procSetUpButtonsMatrix never sets mnuPorts, so within this file this check is the only
        ' place its Enabled value changes.
        If mnuPorts.Enabled = True Then mnuPorts.Enabled = GetAccessGranted("frmVessel", "mnuPorts", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If mnuOptions.Enabled = True Then mnuOptions.Enabled = GetAccessGranted("frmVessel", "mnuOptions", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If mnuExportDailyReport.Enabled = True Then mnuExportDailyReport.Enabled = GetAccessGranted("frmVessel", "mnuExportDailyReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)
        If mnuConvertDailyReport.Enabled = True Then mnuConvertDailyReport.Enabled = GetAccessGranted("frmVessel", "mnuExportDailyReport", frmZALVINIA.ZALVINIA.User.AccessLevel, frmZALVINIA.ZALVINIA.VesselsConnectionString)

        ' Access level is compared as the string "9". Only that level shows mnuUndelete; for
        ' everyone else the item is hidden rather than disabled. This is separate from
        ' mnuUndeleteDR, whose Enabled state comes from the matrix.
        If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
            mnuUndelete.Visible = True
        Else
            mnuUndelete.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds a four-letter code, one Y or N per position, in the order: loaded, edited,
    ''' header-or-item selected, ready to sync. It then applies that code's row. All 16 combinations
    ''' have a Case, so every code sets the menus, both search group boxes and the monitoring status
    ''' item. For example, a loaded, unedited report with its header selected and nothing pending
    ''' sync gives "YNYN". That row enables Edit, Split, Close, Log Changes and the fuels and oils
    ''' operations, but leaves Update and all delete items off.
    ''' </summary>
    Private Sub procSetUpButtonsMatrix()

        Dim strSituationMatrix As String = ""

        If flagIsDRLoaded = True Then
            strSituationMatrix = strSituationMatrix & "Y"
        Else
            strSituationMatrix = strSituationMatrix & "N"
        End If

        If flagIsDREditied = True Then
            strSituationMatrix = strSituationMatrix & "Y"
        Else
            strSituationMatrix = strSituationMatrix & "N"
        End If

        ' Header and item selection share one position, so selecting either gives the same code.
        ' The rows that enable deleting tell them apart again by reading the two flags directly.
        If flagIsDRHeaderSelected = True Or flagIsDRItemSelected = True Then
            strSituationMatrix = strSituationMatrix & "Y"
        Else
            strSituationMatrix = strSituationMatrix & "N"
        End If

        If flagIsDRReadyToSync = True Then
            strSituationMatrix = strSituationMatrix & "Y"
        Else
            strSituationMatrix = strSituationMatrix & "N"
        End If

        ' The raw code is shown in the status bar before the Select. Six rows (NNYN, NYYN, NNYY,
        ' YYNY, NYYY, YYYY) then overwrite it with the code followed by " !".
        sbaritemStatus.Text = strSituationMatrix

        Select Case strSituationMatrix

            ' Nothing loaded, edited, selected or pending. Search, Options, fuels and oils stay
            ' usable and Edit is left enabled, while Close, Refresh, Log Changes and export are
            ' off.
            Case "NNNN"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = True
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = False

            ' Loaded and idle. YNNN, YNNY and YNYY are the only rows that enable Refresh, and the
            ' same three are the only ones that enable export and convert.
            Case "YNNN"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = True
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = True
                mnuRefresh.Enabled = True
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = True
                mnuConvertDailyReport.Enabled = True
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = True

            ' Edited with nothing loaded: New, New DR and Update are on. Both search group boxes
            ' are disabled in every row whose second letter is Y, and also in NNNY.
            Case "NYNN"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = True
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = False


            ' A selection flag with nothing loaded: apart from fuels, oils and the search group
            ' boxes, every item is off.
            Case "NNYN"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = False

            ' Only sync pending: Edit and Options stay on, while the search group boxes and the
            ' fuels and oils operations are off.
            Case "NNNY"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = True
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = False

            ' Loaded and edited. mnuNewDRVesselElement is enabled in exactly the four rows
            ' starting "YY". mnuNewDR is enabled only in NYNN, NYNY and NYYY, so here it stays
            ' off.
            Case "YYNN"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = True
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = True
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = True

            ' Edited with a selection but nothing loaded: Update is the only item left enabled.
            Case "NYYN"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = False

            ' Selection and sync pending with nothing loaded: the same menu set as NNNN except
            ' Close-type items stay off, and the status gets the " !" marker.
            Case "NNYY"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = False
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = True
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = False

            ' This row is the worked example in the comment above the method; Refresh and export
            ' stay off here, unlike YNNN.
            Case "YNYN"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = True
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = True

            ' Edited and sync pending without a loaded report: New, New DR, Update and Close are
            ' on, and search is locked.
            Case "NYNY"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = True
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = False

            ' Loaded with sync pending: the most permissive row, with Options, Refresh, export and
            ' convert all enabled alongside Edit and Split.
            Case "YNNY"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = True
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = True
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = True
                mnuExportDailyReport.Enabled = True
                mnuConvertDailyReport.Enabled = True
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = True

            ' mnuDelete is enabled only in YYYN, NYYY and YYYY. In those rows mnuDeleteDR follows
            ' the header flag and mnuDeleteDRElement follows the item flag, so if both flags are
            ' set, both items are enabled.
            Case "YYYN"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = True
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = True
                If flagIsDRHeaderSelected = True Then mnuDeleteDR.Enabled = True Else mnuDeleteDR.Enabled = False
                If flagIsDRItemSelected = True Then mnuDeleteDRElement.Enabled = True Else mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = True
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = True

            ' Same menu states as YYNN; only the status text differs, gaining " !".
            Case "YYNY"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = True
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = True
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = True


            ' Same menu states as YNNY. The selection flag changes nothing here apart from the
            ' code shown.
            Case "YNYY"
                mnuNew.Enabled = False
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = True
                mnuSplit.Enabled = True
                mnuUpdate.Enabled = False
                mnuDelete.Enabled = False
                mnuDeleteDR.Enabled = False
                mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = True
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = True
                mnuOilsOperations.Enabled = True
                mnuOptions.Enabled = True
                mnuExportDailyReport.Enabled = True
                mnuConvertDailyReport.Enabled = True
                gboxSearchResults.Enabled = True
                gboxSearch.Enabled = True

                sbaritemMonitoring.Enabled = True

            ' Deletion is offered without a loaded report, but Log Changes stays off; every row
            ' enabling Log Changes has Y in the first position.
            Case "NYYY"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = True
                mnuNewDRVesselElement.Enabled = False
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = True
                If flagIsDRHeaderSelected = True Then mnuDeleteDR.Enabled = True Else mnuDeleteDR.Enabled = False
                If flagIsDRItemSelected = True Then mnuDeleteDRElement.Enabled = True Else mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = True
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = False
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = False


            ' Differs from YYYN only in turning mnuUndeleteDR off and adding " !" to the status.
            Case "YYYY"
                sbaritemStatus.Text = strSituationMatrix & " !"
                mnuNew.Enabled = True
                mnuNewDR.Enabled = False
                mnuNewDRVesselElement.Enabled = True
                mnuEdit.Enabled = False
                mnuSplit.Enabled = False
                mnuUpdate.Enabled = True
                mnuDelete.Enabled = True
                If flagIsDRHeaderSelected = True Then mnuDeleteDR.Enabled = True Else mnuDeleteDR.Enabled = False
                If flagIsDRItemSelected = True Then mnuDeleteDRElement.Enabled = True Else mnuDeleteDRElement.Enabled = False
                mnuUndeleteDR.Enabled = False
                mnuRefresh.Enabled = False
                mnuClose.Enabled = True
                mnuLogChanges.Enabled = True
                mnuFuelsOperations.Enabled = False
                mnuOilsOperations.Enabled = False
                mnuOptions.Enabled = False
                mnuExportDailyReport.Enabled = False
                mnuConvertDailyReport.Enabled = False
                gboxSearchResults.Enabled = False
                gboxSearch.Enabled = False

                sbaritemMonitoring.Enabled = True

        End Select

    End Sub

#End Region

#Region "Daily Report Options"

    ''' <summary>
    ''' Opens the vessel options dialog for the current vessel, if ManageFrame allows another frame
    ''' under this vessel's options key; otherwise it shows an info message.
    ''' </summary>
    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click

        With frmZALVINIA.ZALVINIA

            ' The key joins the IMO number and "VesselOptions", so each vessel gets its own frame
            ' key.
            If .ManageFrame("Open", Vessel.VesselIMONo & "VesselOptions", 1, "View") = True Then

                Dim dlgVesselOptions2 As New dlgVesselOptions(Vessel.ItemStamp)
                ' Set before Show, so the value is already in place when the dialog's Load event
                ' runs.
                dlgVesselOptions2.flagOpenFrom = "DailyReportWindow"
                ' Shown modeless and owned by this form, so the dialog stays above this window and
                ' closes with it.
                dlgVesselOptions2.Show(Me)

            Else

                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End With


    End Sub


#End Region

#Region "TreeView"

    ''' <summary>
    ''' Loads the daily report behind the chosen tree node and rebuilds the window around it. Nodes
    ''' whose Name is not exactly 37 characters fall through and change nothing.
    ''' </summary>
    Private Sub TVDR_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TVDR.AfterSelect

        Dim parDRStamp As String = e.Node.Name
        Dim flagRefreshData As Boolean = True


        ' Only a 37-character node name triggers a load. Substring(0, 36) keeps characters 0 to 35
        ' as the stamp and drops the last character.
        If parDRStamp.Length = 37 Then

            Dim DRStamp As String = parDRStamp.Substring(0, 36)

            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

            ' Replaces DailyReport with a fresh clsDR, built from the stamp, vessel prefix,
            ' timetable status, database connection string and regvalDRDisplayDeletedDR.
            DailyReport = New clsDR(DRStamp, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString, regvalDRDisplayDeletedDR, False)

            ' The old graphic layer is unloaded before the new report is drawn. The unload result
            ' is overwritten straight away, so flagIsDRLoaded ends up reflecting only
            ' funLoadGraphicDR.
            flagIsDRLoaded = funUnloadGraphicLayer()
            flagIsDRLoaded = funLoadGraphicDR()

            GetMonitoringData(True, False)

            ' The item selection is cleared before procSetUpButtons, so the matrix code is built
            ' without a stale item flag from the previous report.
            flagIsDRItemSelected = False
            flagDRItemStampSelected = ""

            procSetUpButtons()

            ' Runs after procSetUpButtons, because the matrix would otherwise overwrite it. A
            ' deleted report cannot be edited whatever the matrix row allowed.
            Select Case DailyReport.IsDeleted

                Case True

                    mnuEdit.Enabled = False

                Case False

                    mnuEdit.Enabled = True

            End Select

            ' Closes the wait form opened before the load.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        End If

    End Sub

#End Region

#Region "Menu"

    ''' <summary>
    ''' Reloads the currently open report from the database. It follows the same sequence as
    ''' TVDR_AfterSelect and does nothing when no report is loaded.
    ''' </summary>
    Private Sub mnuRefresh_Click(sender As Object, e As EventArgs) Handles mnuRefresh.Click

        Dim flagRefreshData As Boolean = True
        Dim DRStamp As String = ""

        If flagIsDRLoaded = True Then

            ' The stamp is read from the current header before DailyReport is replaced, because
            ' the new clsDR needs it.
            DRStamp = DailyReport.DRHeader.ItemStamp

            DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(WaitF))

            DailyReport = New clsDR(DRStamp, Vessel.VesselPrefix, Vessel.VesselStatus.IsTimetableVessel, Vessel.DatabaseConnectionString, regvalDRDisplayDeletedDR, False)

            flagIsDRLoaded = funUnloadGraphicLayer()
            flagIsDRLoaded = funLoadGraphicDR()

            GetMonitoringData(True, False)

            flagIsDRItemSelected = False
            flagDRItemStampSelected = ""

            procSetUpButtons()

            Select Case DailyReport.IsDeleted

                Case True

                    mnuEdit.Enabled = False

                Case False

                    mnuEdit.Enabled = True

            End Select

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()

        End If

    End Sub

    ''' <summary>
    ''' Shows the change log for the loaded report's number. The matrix enables Log Changes only in
    ''' rows starting with Y, so DailyReport is set when this runs from the menu.
    ''' </summary>
    Private Sub mnuLogChanges_Click(sender As Object, e As EventArgs) Handles mnuLogChanges.Click

        ' Uses the Visual Basic default instance of dlgLogChangesView rather than a new form, so
        ' property values set on it persist between openings.
        Dim frm As dlgLogChangesView = dlgLogChangesView
        With frm
            .ConnectionString = Vessel.DatabaseConnectionString
            .DRNumber = DailyReport.DRHeader.Number
            .ShowDialog()
        End With

    End Sub

#End Region

#Region "Set-up & Sync"

#End Region

#Region "Search Tab"

    ''' <summary>
    ''' Reloads the report list without filters, then reloads the CII data for the year held in
    ''' flagCIIYear.
    ''' </summary>
    Private Sub cbtShowAllReports_Click(sender As Object, e As EventArgs) Handles cbtShowAllReports.Click

        procRefreshData(False)
        procRefreshCIIData(flagCIIYear)

    End Sub

    ''' <summary>
    ''' The DR number is passed as both of the first two arguments. The date range comes from the
    ''' datInitialDateTime and datFinalDateTime fields, not the date pickers, and blank strings fill
    ''' the criteria this button does not use.
    ''' </summary>
    Private Sub cbtSearchByDRNumber_Click(sender As Object, e As EventArgs) Handles cbtSearchByDRNumber.Click

        FilterBy(txtDRNumber.Text, txtDRNumber.Text, "", "", datInitialDateTime, datFinalDateTime)

    End Sub

    Private Sub cbtSerachByOwnerVoyNo_Click(sender As Object, e As EventArgs) Handles cbtSerachByOwnerVoyNo.Click

        FilterBy("", "", txtOwnerVoyNumber.Text, "", datInitialDateTime, datFinalDateTime)

    End Sub

    Private Sub cbtSearchByChartererVoyNo_Click(sender As Object, e As EventArgs) Handles cbtSearchByChartererVoyNo.Click

        FilterBy("", "", "", txtChartererVoyNumber.Text, datInitialDateTime, datFinalDateTime)

    End Sub

    ''' <summary>
    ''' The only single-criterion search that takes its range from dtpFromDate and dtpToDate, with
    ''' all text criteria passed blank.
    ''' </summary>
    Private Sub cbtSearchByDate_Click(sender As Object, e As EventArgs) Handles cbtSearchByDate.Click

        FilterBy("", "", "", "", dtpFromDate.DateTime, dtpToDate.DateTime)

    End Sub

    ''' <summary>
    ''' Combines every text box with the picker dates in one FilterBy call.
    ''' </summary>
    Private Sub cbtSearchByAll_Click(sender As Object, e As EventArgs) Handles cbtSearchByAll.Click

        FilterBy(txtDRNumber.Text, txtDRNumber.Text, txtOwnerVoyNumber.Text, txtChartererVoyNumber.Text, dtpFromDate.DateTime, dtpToDate.DateTime)

    End Sub


#End Region

#Region "Vessel Configuration"

#Region "Daily Report Options"



    ''' <summary>
    ''' Opens the voyages manager for this vessel when ManageFrame allows another frame under the
    ''' vessel's voyages key.
    ''' </summary>
    Private Sub mnuVoyages_Click(sender As Object, e As EventArgs) Handles mnuVoyages.Click

        With frmZALVINIA.ZALVINIA

            Dim flagFrameOpened As Boolean = .ManageFrame("Open", Vessel.VesselIMONo & "VoyagesManager", 1, "View")

            ' Runs whatever ManageFrame returned. It seeds the frame with one "dbgVoyages" entry
            ' only when exactly one instance is open and no keys are stored yet, so later openings
            ' keep the keys already recorded.
            If .Frames(Vessel.VesselIMONo & "VoyagesManager").OpenedInstances = 1 Then

                If .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys.Count = 0 Then

                    .Frames(Vessel.VesselIMONo & "VoyagesManager").ItemSelectedKeys.Add("dbgVoyages", New clsItemSelectedKey("dbgVoyages", "", False))

                End If

            End If

            If flagFrameOpened = True Then

                Dim dlgVoyagesManager As New frmVoyagesManager
                dlgVoyagesManager.flgVesselItemStamp = Vessel.ItemStamp
                ' Owner is set before the modeless Show, so the manager stays above this window
                ' and closes with it.
                dlgVoyagesManager.Owner = Me
                dlgVoyagesManager.Show()

            Else

                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End With


    End Sub

    ''' <summary>
    ''' Opens the local ports manager for this vessel, following the same frame check and key
    ''' seeding as mnuVoyages_Click.
    ''' </summary>
    Private Sub mnuPorts_Click(sender As Object, e As EventArgs) Handles mnuPorts.Click

        With frmZALVINIA.ZALVINIA

            Dim flagFrameOpened As Boolean = .ManageFrame("Open", Vessel.VesselIMONo & "PortsManager", 1, "View")

            If .Frames(Vessel.VesselIMONo & "PortsManager").OpenedInstances = 1 Then

                If .Frames(Vessel.VesselIMONo & "PortsManager").ItemSelectedKeys.Count = 0 Then

                    ' Two grid keys are seeded together, one for "dbgPortsCommon" and one for
                    ' "dbgPortsLocal", and only when the frame has none.
                    .Frames(Vessel.VesselIMONo & "PortsManager").ItemSelectedKeys.Add("dbgPortsCommon", New clsItemSelectedKey("dbgPortsCommon", "", False))
                    .Frames(Vessel.VesselIMONo & "PortsManager").ItemSelectedKeys.Add("dbgPortsLocal", New clsItemSelectedKey("dbgPortsLocal", "", False))

                End If

            End If

            If flagFrameOpened = True Then

                ' The manager gets the IMO number together with both the vessel database and
                ' vessels connection strings, rather than the vessel item stamp the voyages
                ' manager takes.
                Dim dlgPortsLocalManager As New frmPortsLocalManager(Vessel.VesselIMONo, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                dlgPortsLocalManager.Owner = Me
                dlgPortsLocalManager.Show()

            Else

                DevExpress.XtraEditors.XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End With


    End Sub


#End Region

#End Region

End Class
