' Applies remote configuration scripts to a vessel, extracts help archives, and handles this
' dialog's control events. The two configure functions read the list from
' ParseStringToArray(CommandScriptFile, "#") as key/value pairs, write matching values onto the
' vessel, persist them, and show their own result message. funUpdateHelp opens the shared
' frmZALVINIA.zipCompressor and extracts only entries that funIsPathInsideFolder keeps under the
' target folder, then closes it on every exit path. The event handlers keep
' SelectedVesselItemStamp, SelectedVesselDatabaseConnectionString, SelectedRemoteCommand and
' RemoteCommand in step, so a command is always rebuilt against the selected vessel's connection
' string before controls write its CommandScriptFile.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports Evvotra.ZIP

Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets fuel, oil and cargo "Refers" values from a script and returns True once a non-empty
    ''' script has been walked, even if no key matched. ByRef lets the caller's vessel object
    ''' receive the edits.
    ''' </summary>
    Private Function funConfigureVesselEngine(ByRef Vessel As clsVessel, _
                                            ByVal CommandScriptFile As String) As Boolean

        funConfigureVesselEngine = False
        ' The New ArrayList is replaced by ParseStringToArray's result whenever the script is
        ' non-empty.
        Dim ListScriptLines As New ArrayList

        If CommandScriptFile <> "" Then
            ' Keys and values come from the same list: an entry that names a key takes its value
            ' from the entry right after it.
            ListScriptLines = ParseStringToArray(CommandScriptFile, "#")

            If ListScriptLines.Count <> 0 Then
                ' ListIndex advances by one, so each entry, values included, is compared against
                ' every key of all three collections.
                For ListIndex As Int32 = 0 To ListScriptLines.Count - 1
                    For SubIndex As Int32 = 0 To Vessel.VesselFuels.FuelsCollection.Count - 1
                        ' Fuel keys are built as a prefix plus the fuel's collection key. For a
                        ' fuel keyed K, the entries "AERefersK","v" set that fuel's AERefers to
                        ' "v" and leave its other Refers fields unchanged.
                        Select Case ListScriptLines(ListIndex).ToString
                            Case "MERefers" & Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.MERefers = ListScriptLines(ListIndex + 1).ToString
                                ' Each matched fuel is saved at once through UpdateEdit, so a
                                ' script that names one fuel twice saves it twice, with the later
                                ' value winning.
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.UpdateEdit("", False, "")

                            Case "AERefers" & Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.AERefers = ListScriptLines(ListIndex + 1).ToString
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.UpdateEdit("", False, "")

                            Case "BoilerRefers" & Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.BoilerRefers = ListScriptLines(ListIndex + 1).ToString
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.UpdateEdit("", False, "")

                            Case "IncineratorRefers" & Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.IncineratorRefers = ListScriptLines(ListIndex + 1).ToString
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.UpdateEdit("", False, "")

                            Case "OtherRefers" & Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.OtherRefers = ListScriptLines(ListIndex + 1).ToString
                                Vessel.VesselFuels.FuelsCollection.ElementAt(SubIndex).Value.UpdateEdit("", False, "")
                        End Select
                    Next

                    For SubIndex As Int32 = 0 To Vessel.VesselOils.OilsCollection.Count - 1
                        Select Case ListScriptLines(ListIndex).ToString
                            ' Oils and cargoes are matched on their bare collection key, with no
                            ' prefix, unlike fuels.
                            Case Vessel.VesselOils.OilsCollection.ElementAt(SubIndex).Key
                                Vessel.VesselOils.OilsCollection.ElementAt(SubIndex).Value.Refers = ListScriptLines(ListIndex + 1).ToString
                                Vessel.VesselOils.OilsCollection.ElementAt(SubIndex).Value.UpdateEdit(False, "")
                        End Select
                    Next

                    For SubIndex As Int32 = 0 To Vessel.VesselCargoes.CargoesCollection.Count - 1
                        Select Case ListScriptLines(ListIndex).ToString
                            Case Vessel.VesselCargoes.CargoesCollection.ElementAt(SubIndex).Key
                                Vessel.VesselCargoes.CargoesCollection.ElementAt(SubIndex).Value.Refers = ListScriptLines(ListIndex + 1).ToString
                                ' Cargo saves pass the vessel's DBSystem, which the fuel and oil
                                ' saves do not use.
                                Vessel.VesselCargoes.CargoesCollection.ElementAt(SubIndex).Value.UpdateEdit(Vessel.VesselStatus.DBSystem, True)
                        End Select
                    Next
                Next
                ' True means the script was walked, not that any field changed.
                funConfigureVesselEngine = True

            Else
                funConfigureVesselEngine = False
            End If

        Else
            funConfigureVesselEngine = False
        End If
        ' The outcome is reported here, so callers need not show their own message.
        If funConfigureVesselEngine Then
            XtraMessageBox.Show("Remote command:" & vbLf & _
                                "Configure vessel - engine - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf & _
                                "Configure vessel - engine - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Function

    ''' <summary>
    ''' Sets VesselStatus fields from a "#"-separated key/value script and saves the status once
    ''' after all keys are applied.
    ''' </summary>
    Private Function funConfigureVesselMiscelaneous(ByRef Vessel As clsVessel, _
                                                    ByVal CommandScriptFile As String) As Boolean

        funConfigureVesselMiscelaneous = False
        Dim ListScriptLines As New ArrayList

        If CommandScriptFile <> "" Then
            ListScriptLines = ParseStringToArray(CommandScriptFile, "#")

            If ListScriptLines.Count <> 0 Then
                For ListIndex As Int32 = 0 To ListScriptLines.Count - 1
                    ' Values are strings assigned to typed properties, relying on implicit
                    ' conversion. Fields wrapped in Try keep their previous value when a value
                    ' cannot be converted, and the loop moves on; the unwrapped fields have no
                    ' such guard.
                    Select Case ListScriptLines(ListIndex).ToString
                        Case "IsTimeTableVessel"
                            ' The key "IsTimeTableVessel" maps to IsTimetableVessel, and several
                            ' other keys map to differently named properties, e.g.
                            ' DistanceDeviation to StandardDistancePercent.
                            Vessel.VesselStatus.IsTimetableVessel = ListScriptLines(ListIndex + 1).ToString
                        Case "StandardDistance"
                            Try
                                Vessel.VesselStatus.StandardDistance = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "StandardTime"
                            Try
                                Vessel.VesselStatus.StandardTime = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "DistanceDeviation"
                            Vessel.VesselStatus.StandardDistancePercent = ListScriptLines(ListIndex + 1).ToString
                        Case "TimeDeviation"
                            Vessel.VesselStatus.StandardTimePercent = ListScriptLines(ListIndex + 1).ToString
                        Case "AEHFOConsumption"
                            Try
                                Vessel.VesselStatus.AEHFOConsumption = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "BHFOConsumption"
                            Try
                                Vessel.VesselStatus.BHFOConsumption = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "AEPowerGeneration"
                            Try
                                ' The key "AEPowerGeneration" sets AEHPowerGeneration, and
                                ' "SGPowerGeneration" below sets SGHPowerGeneration.
                                Vessel.VesselStatus.AEHPowerGeneration = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "SGPowerGeneration"
                            Try
                                Vessel.VesselStatus.SGHPowerGeneration = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "StandardRevolutions"
                            Try
                                Vessel.VesselStatus.StandardRevolutions = ListScriptLines(ListIndex + 1).ToString
                            Catch ex As Exception
                            End Try
                        Case "IsRevolutionsRequired"
                            Vessel.VesselStatus.IsStandardRevolutions = ListScriptLines(ListIndex + 1).ToString
                        Case "IsFuelIndexRequired"
                            Vessel.VesselStatus.IsStandardFuelIndex = ListScriptLines(ListIndex + 1).ToString
                        Case "IsSlipRequired"
                            Vessel.VesselStatus.IsStandardSlip = ListScriptLines(ListIndex + 1).ToString
                        Case "IsFreeVolumeRequired"
                            Vessel.VesselStatus.IsStandardFreeVolume = ListScriptLines(ListIndex + 1).ToString
                    End Select
                Next
                ' A single save after the loop, unlike the per-item saves in
                ' funConfigureVesselEngine, so each field is written to VesselStatus before
                ' anything is persisted.
                Vessel.VesselStatus.UpdateEdit()
                funConfigureVesselMiscelaneous = True

            Else
                funConfigureVesselMiscelaneous = False
            End If

        Else
            funConfigureVesselMiscelaneous = False
        End If
        If funConfigureVesselMiscelaneous Then
            XtraMessageBox.Show("Remote command:" & vbLf & _
                                "Configure vessel - miscelaneous - successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Remote command:" & vbLf & _
                                "Configure vessel - miscelaneous - NOT successfully executed.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Function


#Region "Remote operation - Help operations"
    ''' <summary>
    ''' Extracts a help archive into nHelpPath through the shared frmZALVINIA.zipCompressor. ReturnCode
    ''' is 0 when the archive opens, -1 when it fails to open, -2 when no help path is set, -3 when
    ''' no archive path is set, and -4 on any other error.
    ''' </summary>
    Private Function funUpdateHelp(ByVal nPathFileHelpCompressed As String, _
                                    ByVal nHelpPath As String) As Int32
        ' UInt16 caps the loop at 65535 entries. With FileCount 0, CUShort(-1) overflows, which
        ' lands in the outer Catch and returns -4.
        Dim Index As UInt16
        Dim ReturnCode As Int32 = 0

        If nPathFileHelpCompressed <> "" Then
            Try
                ' zipCompressor is shared with frmZALVINIA, so each branch below closes it before
                ' the function returns.
                With frmZALVINIA.zipCompressor
                    Try
                        .Open(nPathFileHelpCompressed)
                        ReturnCode = 0
                    Catch ex As Exception
                        ReturnCode = -1
                        XtraMessageBox.Show(ex.Message, "Improper help file format", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Closed here on an open failure, and the -1 check below then skips
                        ' extraction.
                        .Close()
                    End Try
                    If ReturnCode <> -1 Then
                        If ReturnCode = 0 Then
                            If nHelpPath <> "" Then
                                For Index = 0 To CUShort(frmZALVINIA.zipCompressor.FileCount - 1)
                                    Dim EntryName As String = frmZALVINIA.zipCompressor.GetFileName(Index)
                                    ' Entries whose combined path would fall outside nHelpPath are
                                    ' skipped silently rather than failing the whole update.
                                    If funIsPathInsideFolder(nHelpPath, EntryName) Then
                                        ' The entry name is passed as the destination name, so the
                                        ' archive's folder layout is kept under nHelpPath.
                                        frmZALVINIA.zipCompressor.ExtractFile(Index, nHelpPath, EntryName, AddressOf zipprogress, New Int32)
                                    End If
                                Next
                            Else
                                ' With -2 the archive is still closed below, and the success
                                ' message is not shown.
                                ReturnCode = -2
                                XtraMessageBox.Show("Help path not definded.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                            .Close()
                        End If
                    End If
                End With
            Catch ex As Exception
                ReturnCode = -4
                XtraMessageBox.Show(ex.Message, "Help decompression error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Closes the archive even when the failure happened mid-extraction, so the next
                ' call can open it again.
                frmZALVINIA.zipCompressor.Close()
            End Try

            ' Only a full extraction shows the success message. The -1, -2 and -4 paths have
            ' already shown their own error.
            If ReturnCode = 0 Then
                XtraMessageBox.Show("Remote command:" & vbLf & _
                                    "Update help - successfully executed." & vbLf & _
                                    "Help files updated.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ReturnCode = -3
            XtraMessageBox.Show("Help compressed source path not definded.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        funUpdateHelp = ReturnCode
    End Function

    ''' <summary>
    ''' Returns True only when nEntryName, joined to nFolder and fully resolved, lies inside
    ''' nFolder. With nFolder "C:\Help", entry "a\b.html" resolves to "C:\Help\a\b.html" (True),
    ''' "..\x.txt" resolves to "C:\x.txt" (False), and a rooted entry "D:\x" replaces the folder in
    ''' Combine (False).
    ''' </summary>
    Private Shared Function funIsPathInsideFolder(ByVal nFolder As String, ByVal nEntryName As String) As Boolean
        Try
            Dim BaseFolder As String = System.IO.Path.GetFullPath(nFolder)
            ' The trailing separator stops a sibling such as "C:\HelpOld\f" from passing the
            ' prefix test against "C:\Help".
            If Not BaseFolder.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString) Then
                BaseFolder &= System.IO.Path.DirectorySeparatorChar
            End If
            Dim TargetPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(nFolder, nEntryName))
            ' Case-insensitive because the comparison is made on file system paths.
            Return TargetPath.StartsWith(BaseFolder, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Paths that GetFullPath rejects, such as ones with invalid characters, count as
            ' outside the folder.
            Return False
        End Try
    End Function
#End Region


#Region "Controls"
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim HelpViewer As String
        Dim HelpForm As frmHelp
        Dim HelpFilesLocation As String
        Dim HelpLanguage As String

        ' HelpFilesViewer picks between the built-in frmHelp window and the default web browser.
        ' Any other value does nothing.
        HelpViewer = frmZALVINIA.ZALVINIA.HelpFilesViewer
        Select Case HelpViewer
            Case "Help viewer"
                ' ManageFrame limits how many help windows may be open; a refusal shows the
                ' message below.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") = True Then
                    HelpForm = New frmHelp()
                    HelpForm.HelpDirectoryOnLine = "http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/"
                    HelpForm.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    HelpFilesLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Select Case HelpFilesLocation
                        Case "On-line"
                            ' On-line help falls back to the local server when
                            ' TestInternetConnection fails, and the file choice below is the same
                            ' in both cases.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = True Then
                                HelpForm.HelpFilesLocation = "On-line"
                            Else
                                HelpForm.HelpFilesLocation = "Local server"
                            End If

                            HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                            ' Only English and Polish are mapped. Any other language leaves
                            ' HelpFile unset on the form.
                            Select Case HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "15000_RemoteManagement.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "15000_RemoteManagementPOL.html"
                            End Select

                        Case "Local server"
                            HelpForm.HelpFilesLocation = "Local server"
                            HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                            Select Case HelpLanguage
                                Case "English"
                                    HelpForm.HelpFile = "15000_RemoteManagement.html"
                                Case "Polish"
                                    HelpForm.HelpFile = "15000_RemoteManagementPOL.html"
                            End Select
                    End Select

                    HelpForm.Show()

                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case "Web browser"
                HelpFilesLocation = frmZALVINIA.ZALVINIA.HelpFilesLocation
                ' Here there is no connection test, and an unmapped language starts nothing.
                Select Case HelpFilesLocation
                    Case "On-line"
                        HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case HelpLanguage
                            Case "English"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "15000_RemoteManagement.html")
                            Case "Polish"
                                Process.Start("http://www." & frmZALVINIA.ZALVINIA.HelpDirectoryOnLine & "/" & "15000_RemoteManagementPOL.html")
                        End Select

                    Case "Local server"
                        HelpLanguage = frmZALVINIA.ZALVINIA.HelpLanguage
                        Select Case HelpLanguage
                            Case "English"
                                ' HelpDirectoryLocal is joined to the file name directly, so it
                                ' must already end with a separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "15000_RemoteManagement.html")
                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal & "15000_RemoteManagementPOL.html")
                        End Select
                End Select
        End Select
    End Sub


    Private Sub cmbgridVessels_ButtonPressed(sender As Object, e As ButtonPressedEventArgs) Handles cmbgridVessels.ButtonPressed
        ' Button 1 clears the selection, which fires EditValueChanged and resets the connection
        ' string.
        If e.Button.Index = 1 Then
            cmbgridVessels.EditValue = ""
        End If
    End Sub

    Private Sub cmbgridVessels_EditValueChanged(sender As Object, e As EventArgs) Handles cmbgridVessels.EditValueChanged
        ' The connection string is cleared first, so an item stamp with no match in VesselsList
        ' leaves it empty.
        SelectedVesselItemStamp = cmbgridVessels.EditValue.ToString
        SelectedVesselDatabaseConnectionString = ""
        For VesselsListIndex As Int32 = 0 To VesselsList.Count - 1
            If VesselsList(VesselsListIndex).ItemStamp = SelectedVesselItemStamp Then
                SelectedVesselDatabaseConnectionString = VesselsList.Item(VesselsListIndex).DatabaseConnectionString
                ' A new command is built on each match, so with duplicate stamps the last match
                ' supplies the connection string.
                RemoteCommand = New clsRCRemoteCommand(SelectedVesselDatabaseConnectionString)
            End If
        Next
        ' Controls are refreshed before the buttons are set up, so the buttons see the new
        ' selection.
        Call procRefreshControls()
        Call procSetUpButtons()
    End Sub

    Private Sub cmbRemoteCommand_ButtonPressed(sender As Object, e As ButtonPressedEventArgs) Handles cmbRemoteCommand.ButtonPressed
        ' Button 1 clears the command box, like the vessel combo's clear button.
        If e.Button.Index = 1 Then
            cmbRemoteCommand.EditValue = ""
        End If
    End Sub

    Private Sub cmbRemoteCommand_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRemoteCommand.SelectedIndexChanged
        ' A fresh command replaces the old one, discarding any CommandScriptFile already built for
        ' the previous selection.
        RemoteCommand = New clsRCRemoteCommand(SelectedVesselDatabaseConnectionString)
        SelectedRemoteCommand = cmbRemoteCommand.Text

        Call procRefreshControls()
        Call procSetUpButtons()
    End Sub

    Private Sub chklstArchiveFiles_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles chklstArchiveFiles.ItemCheck
        Dim ListScriptLine As String = ""

        ' The sync checkbox mirrors whether any archive file is checked.
        If chklstArchiveFiles.CheckedItemsCount <> 0 Then
            chkSynchronizeArchiveExportData.Checked = True
        Else
            chkSynchronizeArchiveExportData.Checked = False
        End If

        For CheckedItemIndex As Int32 = 0 To chklstArchiveFiles.CheckedItems.Count - 1
            ' Checked items are joined with a trailing "#", e.g. items A and B give "A#B#", the
            ' separator the configure functions split on.
            ListScriptLine = ListScriptLine & chklstArchiveFiles.CheckedItems(CheckedItemIndex).ToString & "#"
        Next
        ' The whole list is rebuilt on every check change and overwrites the previous script.
        RemoteCommand.CommandScriptFile = ListScriptLine
    End Sub

    Private Sub spinExportCounter_EditValueChanged(sender As Object, e As EventArgs) Handles spinExportCounter.EditValueChanged
        ' The counter is stored as its text form, e.g. a spin value of 5 gives "5", and buttons
        ' are re-evaluated for it.
        RemoteCommand.CommandScriptFile = spinExportCounter.Value.ToString
        Call procSetUpButtons()
    End Sub

    Private Sub spinImportCounter_EditValueChanged(sender As Object, e As EventArgs) Handles spinImportCounter.EditValueChanged
        ' Import uses the same single-value script as export, so whichever counter changed last
        ' sets the script.
        RemoteCommand.CommandScriptFile = spinImportCounter.Value.ToString
        Call procSetUpButtons()
    End Sub

    Private Sub cbtOptionsSystemCommon_Click(sender As Object, e As EventArgs) Handles cbtOptionsSystemCommon.Click
        Dim frm As dlgOptions

        ' Both option buttons open the same dlgOptions, tagged with flagOpenFrom
        ' "RemoteManagement" and owned by this dialog, provided ManageFrame permits another
        ' Options window.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Options", 1, "View") = True Then
            frm = New dlgOptions With {.flagOpenFrom = "RemoteManagement"}
            frm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cbtOptionsSystemServers_Click(sender As Object, e As EventArgs) Handles cbtOptionsSystemServers.Click
        Dim frm As dlgOptions

        ' Identical to the common-options handler; nothing here selects a different page of
        ' dlgOptions.
        If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Options", 1, "View") = True Then
            frm = New dlgOptions With {.flagOpenFrom = "RemoteManagement"}
            frm.Show(Me)
        Else
            XtraMessageBox.Show("Can't open more windows.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
End Class
