' Builds and saves remote commands for a selected vessel: it enables the save button, prepares the
' detail tab for the chosen command, and writes that command as a gzip-compressed binary file
' which is then packed into a zip archive at a path the user picks. procRefreshControls resets the
' controls, reloads SelectedVessel from SelectedVesselItemStamp and fills
' RemoteCommand.CommandName and CommandReceiver. procSetUpButtons then decides from those
' selections and the confirmation controls whether saving is allowed. The save click proposes a
' file name and hands the chosen path to procSaveConfiguration, which reads RemoteCommand and
' SelectedVessel and uses the archive object shared through frmZALVINIA. So procRefreshControls
' must run after every change of vessel or command and before a save.
Imports System.IO
Imports DevExpress.XtraEditors
Imports Evvotra.ZIP

Partial Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' On a "Ship" system the group boxes and the save button are locked and the method returns
    ''' before any other check. Otherwise saving needs a selected vessel, a selected command and
    ''' access level "9". Most commands also need their own confirmation checkbox ticked or their
    ''' text field filled.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' Only the exact text "Ship" locks the dialog; any other value, empty included, takes the
        ' office path and re-enables both group boxes.
        If frmZALVINIA.ZALVINIA.DBSystem = "Ship" Then
            gboxGeneral.Enabled = False
            gboxDetails.Enabled = False
            cbtSaveRemoteCommand.Enabled = False
            Exit Sub
        Else
            gboxGeneral.Enabled = True
            gboxDetails.Enabled = True
        End If

        ' If either the vessel stamp or the command name is empty, saving stays disabled whatever
        ' the user level.
        If SelectedVesselItemStamp <> "" And SelectedRemoteCommand <> "" Then
            ' The access level is compared as the text "9"; every other level leaves the save
            ' button disabled.
            If frmZALVINIA.ZALVINIA.User.AccessLevel = "9" Then
                ' A command name not listed in any Case sets nothing, so the button keeps whatever
                ' Enabled state it had before this call.
                Select Case SelectedRemoteCommand
                    Case ""
                        cbtSaveRemoteCommand.Enabled = False
                    Case "Synchronize archive export data"
                        If chkSynchronizeArchiveExportData.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Clear export data"
                        If chkClearExportData.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Change export counter to value"
                        ' The two counter commands are enabled as soon as they are selected; no
                        ' checkbox or text is needed for them.
                        cbtSaveRemoteCommand.Enabled = True
                    Case "Change import counter to value"
                        cbtSaveRemoteCommand.Enabled = True
                    Case "Export complete database"
                        If chkExportDatabase.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Backup database"
                        If chkBackupDatabase.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Enforce database conversion to 5.2"
                        If chkEnforceConversionto52.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Convert Daily Report"
                        ' Saving waits until a Daily Report number has been chosen or typed,
                        ' because this command targets one report.
                        If cmbDailyReport.Text <> "" Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Configure system - common"
                        If chkConfigureSystemCommon.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Configure system - servers"
                        If chkConfigureSystemServers.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Configure system - synchronization"
                        If chkConfigureSystemSynchronization.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Configure vessel - engine"
                        If chkConfigureVesselEngines.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Configure vessel - miscellaneous"
                        If chkConfigureVesselMiscellaneous.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Update configuration on all stations"
                        If chkUpdateConfigurationOnAllStation.Checked = True Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                    Case "Update help"
                        ' This is gated on the text of cbtUpdateHelp, which procRefreshControls
                        ' clears, so a help file must be chosen again after each command change.
                        If cbtUpdateHelp.Text <> "" Then
                            cbtSaveRemoteCommand.Enabled = True
                        Else
                            cbtSaveRemoteCommand.Enabled = False
                        End If
                End Select
            Else
                cbtSaveRemoteCommand.Enabled = False
            End If
        Else
            cbtSaveRemoteCommand.Enabled = False
        End If


    End Sub


    ''' <summary>
    ''' Rebinds the vessel lookup to VesselsList, so changes to that list appear in the grid only
    ''' after this call.
    ''' </summary>
    Private Sub procRefreshCmbVessels()
        cmbgridVessels.Properties.DataSource = VesselsList
    End Sub
    ''' <summary>
    ''' Rebuilds the detail area for SelectedRemoteCommand. It writes the description text, shows
    ''' only that command's tab, sets RemoteCommand.CommandName and CommandReceiver, and loads tab
    ''' data from the vessel database where the command needs it. procSaveConfiguration later reads
    ''' these RemoteCommand fields.
    ''' </summary>
    Private Sub procRefreshControls()
        Dim i As Integer
        ' Every page is hidden first. Each Case then shows at most one page, so no tab from the
        ' previous command stays visible.
        For i = 0 To tabCommandDetails.TabPages.Count - 1
            tabCommandDetails.TabPages.Item(i).PageVisible = False
        Next
        ' Clearing every confirmation means procSetUpButtons keeps saving disabled until the user
        ' ticks or fills the control for the new command.
        chklstArchiveFiles.UnCheckAll()
        chkSynchronizeArchiveExportData.Checked = False
        chkClearExportData.Checked = False
        spinExportCounter.Value = 0
        spinImportCounter.Value = 0
        chkExportDatabase.Checked = False
        chkBackupDatabase.Checked = False
        chkEnforceConversionto52.Checked = False
        chkConfigureSystemCommon.Checked = False
        chkConfigureSystemServers.Checked = False
        chkConfigureSystemSynchronization.Checked = False
        chkConfigureVesselEngines.Checked = False
        chkConfigureVesselMiscellaneous.Checked = False
        chkCommonAllUsers.Checked = False
        chkServersAllUsers.Checked = False
        chkSynchronizationAllUsers.Checked = False
        chkUpdateConfigurationOnAllStation.Checked = False
        cbtUpdateHelp.Text = ""

        ' SelectedVessel must be loaded before the Case block, because procGetDataTab2 and
        ' procGetDataTab3 read SelectedVessel.VesselStatus.
        SelectedVessel.LoadByItemStamp(SelectedVesselItemStamp)
        RemoteCommand.CommandName = SelectedRemoteCommand
        ' The tab indexes follow the order of the commands, from page 0 for "Synchronize archive
        ' export data" to page 14 for "Update help".
        Select Case SelectedRemoteCommand
            Case ""
                richtxtCommandDescription.Text = ""
                ' Even with no command selected, the receiver is set to "Server", so it never
                ' keeps "All" from an earlier command.
                RemoteCommand.CommandReceiver = "Server"
            Case "Synchronize archive export data"
                richtxtCommandDescription.Text = "Generate synchronization file for selected archive synchronization files"
                tabCommandDetails.TabPages.Item(0).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
                procGetDataTab0(SelectedVesselDatabaseConnectionString)
            Case "Clear export data"
                richtxtCommandDescription.Text = "Instantly clear export data. Database is ready to be sent to office/vessel"
                tabCommandDetails.TabPages.Item(1).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Change export counter to value"
                richtxtCommandDescription.Text = "Set export counter to new value or reset to 0"
                tabCommandDetails.TabPages.Item(2).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
                procGetDataTab2(SelectedVesselDatabaseConnectionString)
            Case "Change import counter to value"
                richtxtCommandDescription.Text = "Set import counter to new value or reset to 0"
                tabCommandDetails.TabPages.Item(3).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
                procGetDataTab3(SelectedVesselDatabaseConnectionString)
            Case "Export complete database"
                richtxtCommandDescription.Text = "Instantly clear export data and generate backup database file (.bak)" & Chr(10) & "Generated file is compressed and stored in Voyager export folder"
                tabCommandDetails.TabPages.Item(4).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Backup database"
                richtxtCommandDescription.Text = "Generate backup database file (.bak)" & Chr(10) & "Generated backup file is stored in Voyager export folder"
                tabCommandDetails.TabPages.Item(5).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Enforce database conversion to 5.2"
                richtxtCommandDescription.Text = "Enforce database conversion to 5.2" & Chr(10) & "Fill in all Daily Report elements with last port departure drafts"
                tabCommandDetails.TabPages.Item(6).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Convert Daily Report"
                richtxtCommandDescription.Text = "Enforce fill in consolidated data table for selected Daily Report"
                tabCommandDetails.TabPages.Item(7).PageVisible = True
                procGetDataTab7(SelectedVesselDatabaseConnectionString)
                RemoteCommand.CommandReceiver = "Server"
            Case "Configure system - common"
                richtxtCommandDescription.Text = "Configures system common settings (view options, document expiry range, Daily Report edit range, Help settings)"
                tabCommandDetails.TabPages.Item(8).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Configure system - servers"
                richtxtCommandDescription.Text = "Configures system servers settings (SQL, MySQL, FTP, Help file location)"
                tabCommandDetails.TabPages.Item(9).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Configure system - synchronization"
                richtxtCommandDescription.Text = "Configures system synchronization settings (autosynchronization, elements for synchronization, enclosures size, events notifications)"
                tabCommandDetails.TabPages.Item(10).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Configure vessel - engine"
                richtxtCommandDescription.Text = "Configures vessel engines settings (number of ME, AE, boiler, incinerator, shaft generator, fuels in use)"
                tabCommandDetails.TabPages.Item(11).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Configure vessel - miscellaneous"
                richtxtCommandDescription.Text = "Configures vessel miscellaneous settings (standard voyage, consumptions, other data required for reports)"
                tabCommandDetails.TabPages.Item(12).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
            Case "Update configuration on all stations"
                richtxtCommandDescription.Text = "Enforce update system settings on all Voyager stations"
                tabCommandDetails.TabPages.Item(13).PageVisible = True
                ' This is the only command addressed to "All"; every other case sets "Server".
                RemoteCommand.CommandReceiver = "All"
            Case "Update help"
                richtxtCommandDescription.Text = "Update help files with enclosed help file"
                tabCommandDetails.TabPages.Item(14).PageVisible = True
                RemoteCommand.CommandReceiver = "Server"
        End Select

    End Sub
    ''' <summary>
    ''' Lists the SyncFileName of each entry in a clsExportLoggerList built on the vessel's
    ''' connection string. The checklist is cleared first, so repeated calls don't duplicate
    ''' entries, and an empty logger list leaves it empty.
    ''' </summary>
    Private Sub procGetDataTab0(VesselConnectionString As String)
        Dim ExportLoggerList As New clsExportLoggerList(VesselConnectionString)

        chklstArchiveFiles.Items.Clear()
        For I = 0 To ExportLoggerList.Count - 1
            chklstArchiveFiles.Items.Add(ExportLoggerList.Item(I).SyncFileName)
        Next

    End Sub
    ''' <summary>
    ''' The starting value comes from SelectedVessel.VesselStatus, which procRefreshControls loads
    ''' before calling this. It is converted to Int64 before it goes into the spin edit.
    ''' </summary>
    Private Sub procGetDataTab2(VesselConnectionString As String)
        spinExportCounter.Value = CType(SelectedVessel.VesselStatus.LastUpdateLoaded, Int64)
    End Sub
    ''' <summary>
    ''' Like procGetDataTab2, this reads from the already loaded SelectedVessel rather than querying
    ''' the database.
    ''' </summary>
    Private Sub procGetDataTab3(VesselConnectionString As String)
        spinImportCounter.Value = CType(SelectedVessel.VesselStatus.LastUpdateGenerated, Int64)
    End Sub
    ''' <summary>
    ''' Fills the Daily Report combo with the Number column of DRHeaders, ordered by Count
    ''' descending, so the highest Count comes first. The combo is emptied first; with an empty
    ''' connection string no query runs and it stays empty.
    ''' </summary>
    Private Sub procGetDataTab7(VesselConnectionString As String)
        Dim DailyReportList As SqlClient.SqlDataReader
        Dim cnDr As SqlClient.SqlCommand
        Dim cnDrReader As SqlClient.SqlConnection

        Dim SQLstr, SQLstr1 As String


        cmbDailyReport.Text = ""
        cmbDailyReport.Properties.Items.Clear()
        If VesselConnectionString <> "" Then
            SQLstr = VesselConnectionString
            cnDrReader = New SqlClient.SqlConnection(SQLstr)
            SQLstr1 = "SELECT Number FROM DRHeaders ORDER BY Count DESC"

            cnDr = New SqlClient.SqlCommand(SQLstr1, cnDrReader)
            Try
                cnDrReader.Open()
                DailyReportList = cnDr.ExecuteReader

                While DailyReportList.Read
                    ' A NULL Number becomes an empty entry rather than being skipped, so the
                    ' entries stay in the same order and number as the rows.
                    If DailyReportList.Item("Number") Is DBNull.Value Then
                        cmbDailyReport.Properties.Items.Add("")
                    Else
                        cmbDailyReport.Properties.Items.Add(DailyReportList.Item("Number").ToString)
                    End If
                End While
                DailyReportList.Close()
                cnDrReader.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "procGetDataTab7", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Progress callback handed to AddFile below. It returns True on every call and ignores the
    ''' length, progress and user data it receives.
    ''' </summary>
    Private Function zipprogress(iFileLength As Long, iSoFar As Long, pUserData As Object) As Boolean
        zipprogress = True
    End Function
    ''' <summary>
    ''' Proposes a name made of the vessel prefix, "_RemoteCommand_", the command number passed
    ''' through NumExtender with 3, and ".vrcz". The dialog starts in the desktop folder, and Cancel
    ''' does nothing.
    ''' </summary>
    Private Sub cbtSaveRemoteCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtSaveRemoteCommand.Click
        Dim CommandFileName As String
        Dim CommandFilePathSave As String

        CommandFileName = SelectedVessel.VesselPrefix & "_RemoteCommand_" & NumExtender(RemoteCommand.CommandNumber.ToString, 3) & ".vrcz"
        dlgSaveRemoteCommand.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        dlgSaveRemoteCommand.FileName = CommandFileName
        If dlgSaveRemoteCommand.ShowDialog = DialogResult.OK Then
            CommandFilePathSave = dlgSaveRemoteCommand.FileName
            procSaveConfiguration(CommandFilePathSave)
        End If
    End Sub
    ''' <summary>
    ''' Works in two stages. It first writes the command fields as a gzip-compressed .vrc file in
    ''' vessel path 5, then adds that file to a zip archive at nPathFileNameZipped and deletes the
    ''' .vrc. ErrorFlag records which stage failed: -1 writing, -2 adding the command file, -3
    ''' adding the help file, -4 any other archive error. Only 0 leads to the success message and
    ''' UpdateNew.
    ''' </summary>
    Private Sub procSaveConfiguration(ByVal nPathFileNameZipped As String)
        Dim ErrorFlag As Integer = 0
        Dim fileProfile As FileStream
        Dim zipProfile As Compression.GZipStream
        Dim FilePath As String
        ' The temporary file uses the same base name as the proposed save name, with ".vrc" and
        ' placed in VesselPathCollection(5). The same expression is rebuilt for AddFile and for
        ' the delete below, so all three must stay identical.
        Dim PassThruFilePath = SelectedVessel.VesselPaths.VesselPathCollection(5).Path & SelectedVessel.VesselPrefix & "_RemoteCommand_" & NumExtender(RemoteCommand.CommandNumber.ToString, 3) & ".vrc"

        FilePath = nPathFileNameZipped
        ' An empty path stops here, before any file is written.
        If FilePath = "" Then
            ErrorFlag = -5
            XtraMessageBox.Show("Improper remote command file name.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            ' FileMode.Create overwrites an existing .vrc of the same name left from an earlier
            ' save.
            fileProfile = New FileStream(PassThruFilePath, FileMode.Create)
            zipProfile = New Compression.GZipStream(fileProfile, Compression.CompressionMode.Compress)

            ' BinaryWriter puts a length prefix before each string, so a reader must take the
            ' fields back in exactly this order and with the same types.
            Dim binWriter As New BinaryWriter(zipProfile)
            With RemoteCommand
            End With
            binWriter.Write(SelectedVessel.VesselPrefix)                              'used to check if proper vessel database is selected for this remote command
            binWriter.Write(RemoteCommand.CommandNumber)
            binWriter.Write(RemoteCommand.ItemStamp)
            ' The date is stored as the text returned by ToString, not as a binary date value.
            binWriter.Write(RemoteCommand.CommandDate.ToString)
            binWriter.Write(RemoteCommand.CommandName)
            binWriter.Write(RemoteCommand.CommandDBSystem)
            binWriter.Write(RemoteCommand.CommandReceiver)
            binWriter.Write(RemoteCommand.CommandStation)
            binWriter.Write(RemoteCommand.CommandScriptFile)                         'name of script file

            ' Closing the BinaryWriter also closes the GZipStream and the FileStream under it.
            ' This flushes the compressed data to disk before the file is added to the archive.
            binWriter.Close()
        Catch ex As Exception
            ErrorFlag = -1
            XtraMessageBox.Show(ex.Message, "Improper file name.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' If the .vrc could not be written, the archive stage is skipped and no zip file is
        ' created.
        If ErrorFlag <> 0 Then Exit Sub

        Try
            ' The archive object is shared through frmZALVINIA. It is closed first so that any
            ' archive still open on it is closed before a new one is created at the chosen path.
            Dim ziplocal As ZipArchive = frmZALVINIA.zipCompressor

            ziplocal.CompressionLevel = 9

            ziplocal.Close()
            ziplocal.Create(nPathFileNameZipped)

            Try
                ' The source is the full temporary path, but the entry is stored under the bare
                ' .vrc name with no folder.
                ziplocal.AddFile(SelectedVessel.VesselPaths.VesselPathCollection(5).Path & SelectedVessel.VesselPrefix & "_RemoteCommand_" & NumExtender(RemoteCommand.CommandNumber.ToString, 3) & ".vrc", SelectedVessel.VesselPrefix & "_RemoteCommand_" & NumExtender(RemoteCommand.CommandNumber.ToString, 3) & ".vrc", AddressOf zipprogress, 0)
            Catch ex As Exception
                ErrorFlag = -2
                XtraMessageBox.Show(ex.Message, "File compression error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ziplocal.Close()
            End Try
            ' Only "Update help" carries a second entry: the selected help file, stored under the
            ' command's script file name. It is added only when the command file went in and
            ' FindFile returns -1 for that name.
            If RemoteCommand.CommandName = "Update help" AndAlso ErrorFlag = 0 Then
                Try
                    If ziplocal.FindFile(RemoteCommand.CommandScriptFile) = -1 Then
                        ziplocal.AddFile(SelectedHelpPathFile, RemoteCommand.CommandScriptFile, AddressOf zipprogress, 0)
                    End If
                Catch ex As Exception
                    ErrorFlag = -3
                    XtraMessageBox.Show(ex.Message, "File compression error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            ' After closing, a negative ErrorFlag deletes the archive at the chosen path, so no
            ' incomplete .vrcz is left behind.
            ziplocal.Close()
            ziplocal = Nothing
            If ErrorFlag < 0 AndAlso File.Exists(nPathFileNameZipped) Then
                File.Delete(nPathFileNameZipped)
            End If

            ' The temporary .vrc is deleted whether or not the archive succeeded, once the archive
            ' stage has been reached.
            Dim fiLocal As New IO.FileInfo(SelectedVessel.VesselPaths.VesselPathCollection(5).Path & SelectedVessel.VesselPrefix & "_RemoteCommand_" & NumExtender(RemoteCommand.CommandNumber.ToString, 3) & ".vrc")
            If fiLocal.Exists Then
                fiLocal.Delete()
            End If
        Catch ex As Exception
            ErrorFlag = -4
            XtraMessageBox.Show(ex.Message, "File compression error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Only a save with no error shows the saved path and calls RemoteCommand.UpdateNew(False,
        ' "").
        If ErrorFlag = 0 Then
            XtraMessageBox.Show("Remote command: " & RemoteCommand.CommandName & " saved in location: " & Chr(10) & FilePath)
            RemoteCommand.UpdateNew(False, "")
        End If
    End Sub

    ''' <summary>
    ''' Opens the load dialog in the desktop folder and passes the chosen file to
    ''' procLoadConfiguration; Cancel does nothing.
    ''' </summary>
    Private Sub cbtLoadRemoteCommand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbtLoadRemoteCommand.Click
        Dim CommandFilePathLoad As String

        dlgLoadRemoteCommand.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        If (dlgLoadRemoteCommand.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            CommandFilePathLoad = dlgLoadRemoteCommand.FileName
            procLoadConfiguration(CommandFilePathLoad)
        End If
    End Sub

End Class
