' Handles the task dialog's buttons for documents, enclosures, printing, scenarios and help in
' dlgTaskNewEdit. The enclosure and scenario actions read selected grid keys from the frame
' registry in frmZALVINIA.ZALVINIA, using the "TADLGSerie" frame when flagEditSerie is True and
' otherwise the frame named "TADLG" joined with flagOwnerVesselItemStamp. Actions that can change
' data open a modal dialog owned by this form. Afterwards they call procRefreshData and then
' procSetUpButtons with the selected item, enclosure and document keys, so the grids and buttons
' match the new state. Enclosure deletion acts on TaskEdited alone, or on every task in
' TasksEdited in serie mode, and turns an integer result code into a message.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI

Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Opens the document dialog in "View" mode for the document selected in the per-vessel "TADLG"
    ''' frame, whatever flagEditSerie is. After the modal dialog closes it refreshes the data and
    ''' rebuilds the buttons from the item, enclosure and document keys still selected in that
    ''' frame.
    ''' </summary>
    Private Sub procViewDocument()
        'Object declarations
        Dim viewDocument As dlgTaskDocumentNewEdit

        'Create new view document dialog
        viewDocument = New dlgTaskDocumentNewEdit("View", TaskEdited, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey, Vessel)
        ' ShowDialog(Me) blocks until the dialog closes, so the refresh below sees any change made
        ' inside it.
        viewDocument.ShowDialog(Me)

        'Refresh data
        procRefreshData(True, True)

        'Set buttons
        procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
    End Sub

    Private Sub cbtEditEnclosure_Click(sender As Object, e As EventArgs) Handles cbtEditEnclosure.Click
        procEditEnclosure()
    End Sub

    ''' <summary>
    ''' Opens the enclosure dialog in "Edit" mode for the enclosure selected in the frame that
    ''' matches the current mode. When the dialog closes, it refreshes the data and rebuilds the
    ''' buttons.
    ''' </summary>
    Private Sub procEditEnclosure()
        'Object declarations
        Dim editEnclosureDialog As dlgTaskEnclosureNewEdit 'Edit enclosure dialog

        editEnclosureDialog = New dlgTaskEnclosureNewEdit
        editEnclosureDialog.flagOpenMode = "Edit"

        ' In serie mode the enclosure key comes from the shared "TADLGSerie" frame, and the dialog
        ' gets a fixed pattern string in place of one task number, plus flagEditSerie = True. In
        ' single-task mode it gets the per-vessel frame's key and TaskEdited.TANumber.
        Select Case flagEditSerie
            Case True
                editEnclosureDialog.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                editEnclosureDialog.flagTANumber = "******-TA-****"
                editEnclosureDialog.flagEditSerie = True
                editEnclosureDialog.Owner = Me
            Case Else
                editEnclosureDialog.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                editEnclosureDialog.flagTANumber = TaskEdited.TANumber
                editEnclosureDialog.Owner = Me
        End Select
        ' Owner is set above instead of being passed to ShowDialog, so the dialog is still owned
        ' by this form. The call is modal, so procRefreshData runs only after the dialog has
        ' closed.
        editEnclosureDialog.ShowDialog()

        procRefreshData(True, True)

        ' Buttons are rebuilt from the same frame that supplied the enclosure key, so they reflect
        ' the selection after the refresh.
        Select Case flagEditSerie
            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case Else
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub

    Private Sub cbtViewEnclosure_Click(sender As Object, e As EventArgs) Handles cbtViewEnclosure.Click
        procViewEnclosure()
    End Sub

    ''' <summary>
    ''' Fills the enclosure dialog the same way procEditEnclosure does, but in "View" mode. It does
    ''' not refresh data or buttons when the dialog closes.
    ''' </summary>
    Private Sub procViewEnclosure()
        'Object declarations
        Dim editEnclosureDialog As dlgTaskEnclosureNewEdit 'Edit enclosure dialog

        editEnclosureDialog = New dlgTaskEnclosureNewEdit
        editEnclosureDialog.flagOpenMode = "View"

        Select Case flagEditSerie
            Case True
                editEnclosureDialog.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                editEnclosureDialog.flagTANumber = "******-TA-****"
                editEnclosureDialog.flagEditSerie = True
                editEnclosureDialog.Owner = Me
            Case Else
                editEnclosureDialog.flagTAEnclosureItemStamp = frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey
                editEnclosureDialog.flagTANumber = TaskEdited.TANumber
                editEnclosureDialog.Owner = Me
        End Select
        editEnclosureDialog.ShowDialog()
    End Sub

    Private Sub cbtDeleteEnclosure_Click(sender As Object, e As EventArgs) Handles cbtDeleteEnclosure.Click
        procDeleteEnclosure()
    End Sub

    ''' <summary>
    ''' Asks for confirmation and then deletes the selected enclosure. A new (unsaved) entry is only
    ''' removed from the in-memory collection, and the Boolean from Remove maps to 1 or 0. A stored
    ''' entry goes through UpdateDelete(False, ""), whose code is used as it stands. deletionResult
    ''' starts at -5, and no case below handles -5, so an empty TasksEdited in serie mode shows no
    ''' message at all.
    ''' </summary>
    Private Sub procDeleteEnclosure()
        'Object declarations
        Dim deletionResult As Integer = -5 'Operation result

        ' Answering No skips every deletion step and only reports that the enclosure was not
        ' deleted.
        If XtraMessageBox.Show("Delete selected enclosure?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Select Case flagEditSerie
                Case True
                    ' In serie mode the enclosure key selected in the shared "TADLGSerie" frame is
                    ' deleted from every task in TasksEdited, so each task must hold an enclosure
                    ' under that same key. The first failing task's result, or else the last
                    ' task's result, decides the message below.
                    For actualTaskIndex = 0 To TasksEdited.Count - 1 Step 1
                        Dim earlierResult As Integer = deletionResult
                        If TasksEdited.ElementAt(actualTaskIndex).Value.TAEnclosers.TAEnclosersCollection(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey).IsNew = True Then  'Check is new
                            Select Case TasksEdited.ElementAt(actualTaskIndex).Value.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                                Case True
                                    deletionResult = 1
                                Case Else
                                    deletionResult = 0
                            End Select
                        Else
                            ' UpdateDelete runs while the entry is still in the collection,
                            ' because the entry is looked up by key. The Remove on the next line
                            ' runs only when UpdateDelete succeeded.
                            deletionResult = TasksEdited.ElementAt(actualTaskIndex).Value.TAEnclosers.TAEnclosersCollection(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey).UpdateDelete(False, "")
                            If deletionResult = 1 Then TasksEdited.ElementAt(actualTaskIndex).Value.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                        End If
                        If actualTaskIndex > 0 AndAlso earlierResult <> 1 Then deletionResult = earlierResult
                    Next actualTaskIndex
                Case Else
                    ' Single-task path: the key comes from the per-vessel frame and applies only
                    ' to TaskEdited's enclosure collection.
                    If TaskEdited.TAEnclosers.TAEnclosersCollection(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey).IsNew = True Then  'Check is new
                        Select Case TaskEdited.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                            Case True
                                deletionResult = 1
                            Case Else
                                deletionResult = 0
                        End Select
                    Else
                        ' UpdateDelete runs while the entry is still in the collection, and Remove
                        ' follows only when it returns 1, so a failed or refused delete leaves the
                        ' entry in place.
                        deletionResult = TaskEdited.TAEnclosers.TAEnclosersCollection(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey).UpdateDelete(False, "")
                        If deletionResult = 1 Then TaskEdited.TAEnclosers.TAEnclosersCollection.Remove(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey)
                    End If
            End Select

            ' Example: if UpdateDelete returns -1, no message is shown and nothing is refreshed.
            ' Codes -2 and -1 end silently, code -3 shows the same text as 0, and any value not
            ' listed here (such as the starting -5) also falls through with no message.
            Select Case deletionResult
                Case -2, -1 '-2=Period not in owner period range; -1=User decided not to change

                Case 0 'Enclosure not deleted
                    XtraMessageBox.Show("Enclosure not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 1 'Enclosure deleted [Correct]
                    XtraMessageBox.Show("Enclosure deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Select Case flagEditSerie
                        Case True
                            ' The selected enclosure key is cleared before the refresh, so
                            ' procSetUpButtons receives "" for the enclosure and sets up the
                            ' buttons as if nothing were selected, because the deleted key no
                            ' longer exists.
                            frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""

                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                        Case Else
                            frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey = ""

                            procRefreshData(True, True)
                            procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
                    End Select
                Case -3 'Rights to enclosure change denied
                    XtraMessageBox.Show("Enclosure not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case -4 'Connection error
                    XtraMessageBox.Show("Connection error.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        Else
            XtraMessageBox.Show("Enclosure not deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Builds a task printout report from TaskEdited and Vessel and shows it in a ribbon preview
    ''' window through the DevExpress ReportPrintTool. This works the same way in both modes, and
    ''' nothing is refreshed afterwards.
    ''' </summary>
    Private Sub cbtPrint_Click(sender As Object, e As EventArgs) Handles cbtPrint.Click
        'Object declarations
        Dim printOutReport As repTaskPrintout

        printOutReport = New repTaskPrintout(TaskEdited, Vessel)

        With New ReportPrintTool(printOutReport, False)
            .ShowRibbonPreview()
        End With
    End Sub

    ''' <summary>
    ''' Opens the scenario dialog in "Save" mode, tagged as opened from "TaskNewEdit", in the
    ''' application's SystemLanguage and owned by this form. No refresh follows when it closes.
    ''' </summary>
    Private Sub cbtSaveScenario_Click(sender As Object, e As EventArgs) Handles cbtSaveScenario.Click
        'Object declarations
        Dim saveScenarioDialog As dlgTaskScenarioNewEdit 'Save scenario dialog

        saveScenarioDialog = New dlgTaskScenarioNewEdit
        saveScenarioDialog.flagOpenFrom = "TaskNewEdit"
        saveScenarioDialog.flagOpenMode = "Save"
        saveScenarioDialog.Language = frmZALVINIA.ZALVINIA.SystemLanguage
        saveScenarioDialog.Owner = Me
        saveScenarioDialog.ShowDialog()
    End Sub

    Private Sub cbtLoadScenario_Click(sender As Object, e As EventArgs) Handles cbtLoadScenario.Click
        'Object declarations
        Dim loadScenarioDialog As dlgTaskScenarioLoad 'Load scenario dialog

        ' flagLoadingData stays True only while the modal load dialog is open and is reset as soon
        ' as it closes.
        flagLoadingData = True

        loadScenarioDialog = New dlgTaskScenarioLoad
        loadScenarioDialog.EditSerie = flagEditSerie
        ' Unlike the save dialog, the load dialog takes its language from the vessel's DBLanguage
        ' and is told whether serie mode is active.
        loadScenarioDialog.Language = Vessel.VesselStatus.DBLanguage
        loadScenarioDialog.Owner = Me
        loadScenarioDialog.ShowDialog()

        flagLoadingData = False

        ' Refreshes with both arguments False, unlike the True, True used after edits and
        ' deletions, and then rebuilds the buttons from the frame that matches the mode.
        procRefreshData(False, False)
        Select Case flagEditSerie
            Case True
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLGSerie").ItemSelectedKeys("dbgTaskDocuments").ItemKey)
            Case Else
                procSetUpButtons(frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskItems").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskEnclosures").ItemKey, frmZALVINIA.ZALVINIA.Frames("TADLG" & flagOwnerVesselItemStamp).ItemSelectedKeys("dbgTaskDocuments").ItemKey)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the tasks operations help page either in the in-app viewer or in the default program
    ''' for the path. The setting HelpFilesViewer picks which one, HelpFilesLocation picks online or
    ''' local, and HelpLanguage picks the English or Polish file. Values not listed in these Select
    ''' Case blocks open nothing, or leave HelpFile unset in the viewer.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        'Object declarations
        Dim helpViewer As frmHelp 'Handbook viewer frame

        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer" 'Handbook viewer
                'Check is new frame can be opened
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    helpViewer = New frmHelp
                    ' The online directory is built by adding a web prefix in front of
                    ' HelpDirectoryOnLine and a trailing slash after it. The page name is then set
                    ' separately in HelpFile.
                    helpViewer.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    helpViewer.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal
                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When online help is chosen but TestInternetConnection returns False,
                            ' the viewer falls back to the local server files.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then 'Check is internet connection
                                helpViewer.HelpFilesLocation = "Local server"
                            Else
                                helpViewer.HelpFilesLocation = "On-line"
                            End If

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpViewer.HelpFile = "5300_Tasks_Operations.html"
                                Case "Polish"
                                    helpViewer.HelpFile = "5300_Tasks_OperationsPOL.html"
                            End Select
                        Case "Local server"
                            helpViewer.HelpFilesLocation = "Local server"

                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    helpViewer.HelpFile = "5300_Tasks_Operations.html"
                                Case "Polish"
                                    helpViewer.HelpFile = "5300_Tasks_OperationsPOL.html"
                            End Select
                    End Select
                    helpViewer.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser" 'Web browser
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                ' Process.Start hands the full address to the system's default
                                ' handler. The local branch below instead joins HelpDirectoryLocal
                                ' directly to the file name, with no separator added.
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5300_Tasks_Operations.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/5300_Tasks_OperationsPOL.html")
                        End Select
                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5300_Tasks_Operations.html")
                            Case "Polish"
                                System.Diagnostics.Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "5300_Tasks_OperationsPOL.html")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Changing the selection in cmbTaskLayoutName triggers no action in this handler.
    ''' </summary>
    Private Sub cmbTaskLayoutName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaskLayoutName.SelectedIndexChanged

    End Sub
End Class
