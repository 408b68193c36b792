' Handles the dialog's lifetime and the ship-side export stage. Load rescales fonts for the screen
' DPI. Shown fills the status labels and, in autosynchronization, runs SynchronizeVessel and
' closes at once. FormClosing refuses a close while SyncProgress is between 1 and 5, unless the
' run is automatic. FormClosed then clears the vessel's sync flag and records the outcome per
' vessel ItemStamp. The check, generate and send functions share the Synchronizer object and the
' FTP component, report through a label and picture pair, return integer codes and write progress
' values that FormClosed later reads.
Imports System.Windows.Forms

Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

    'Vessel


    Private Sub dlgSynchronizer_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' SyncState and SyncUser are cleared on every close, whatever the outcome, so the vessel
        ' is never left marked as being synchronized by this form.
        Vessel.VesselStatus.Refresh()
        Vessel.VesselStatus.SyncState = False
        Vessel.VesselStatus.SyncUser = ""
        Vessel.VesselStatus.UpdateEdit()
        Vessel.VesselStatus.Refresh()

        ' SyncProgress values 1 to 5, and any value above 7 or below -1, match no case, so no
        ' result is written for this vessel and any earlier entry under its ItemStamp stays as it
        ' was.
        Dim SyncResult As structAutosynchronizationResult
        If Not IsNothing(Synchronizer) Then
            Select Case Synchronizer.SyncProgress
                ' Progress 6 and 7 both count as a finished synchronization.
                Case 7, 6
                    SyncResult.SyncResult = 1
                    SyncResult.SyncDescription = "Synchronized"
                    frmZALVINIA.lstAutosynchronizationResult(Vessel.ItemStamp) = SyncResult
                Case 0
                    SyncResult.SyncResult = 0
                    SyncResult.SyncDescription = "Not synchronized"
                    frmZALVINIA.lstAutosynchronizationResult(Vessel.ItemStamp) = SyncResult
                Case -1
                    SyncResult.SyncResult = -1
                    SyncResult.SyncDescription = "Synchronization canceled by user"
                    frmZALVINIA.lstAutosynchronizationResult(Vessel.ItemStamp) = SyncResult
            End Select
        Else
            ' With no Synchronizer object nothing was started from this form, and the close is
            ' recorded as a user cancel.
            SyncResult.SyncResult = -1
            SyncResult.SyncDescription = "Synchronization canceled by user"
            frmZALVINIA.lstAutosynchronizationResult(Vessel.ItemStamp) = SyncResult
        End If

        ' The frame slot is released under the name made of "SYNC" and the vessel ItemStamp, one
        ' slot per vessel.
        frmZALVINIA.ZALVINIA.ManageFrame("Close", "SYNC" & Vessel.ItemStamp, 1, "View")

    End Sub

    Private Sub dlgSynchronizer_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not IsNothing(Synchronizer) Then
            ' Only progress 1 to 5 blocks closing. Values 0, negative, 6 and 7 let the form close.
            ' In autosynchronization the close always goes ahead, which the Me.Close call in Shown
            ' relies on.
            If Synchronizer.SyncProgress > 0 AndAlso Synchronizer.SyncProgress < 6 Then
                If Not (flagAutosynchronization) Then

                    DevExpress.XtraEditors.XtraMessageBox.Show("Synchronization in progress. Cancel not alowed.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                Else
                    e.Cancel = False
                End If
            End If
        Else
            e.Cancel = False
        End If

    End Sub

    Private Sub dlgSynchronizer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim g As System.Drawing.Graphics
        g = Me.CreateGraphics

        ' At 96 DPI the designer fonts are kept. At any other DPI each listed font is multiplied
        ' by 100 / DpiX; at 120 DPI a 10 pt font becomes 10 * 100 / 120 ≈ 8.33 pt.
        If (g.DpiX = 96) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Else
            ' The Font constructor without a style gives a regular font, so the header and final
            ' message labels pass FontStyle.Bold explicitly to keep their bold look.
            Me.Font = New System.Drawing.Font(Me.Font.FontFamily, (Me.Font.Size * 100 / g.DpiX))
            Me.lblHeader.Font = New System.Drawing.Font(Me.lblHeader.Font.FontFamily, (Me.lblHeader.Font.Size * 100 / g.DpiX), System.Drawing.FontStyle.Bold)
            Me.cbtClearExportData.Font = New System.Drawing.Font(Me.cbtClearExportData.Font.FontFamily, (Me.cbtClearExportData.Font.Size * 100 / g.DpiX))
            Me.cbtNonSyncData.Font = New System.Drawing.Font(Me.cbtNonSyncData.Font.FontFamily, (Me.cbtNonSyncData.Font.Size * 100 / g.DpiX))
            Me.cbtSyncArchive.Font = New System.Drawing.Font(Me.cbtSyncArchive.Font.FontFamily, (Me.cbtSyncArchive.Font.Size * 100 / g.DpiX))
            Me.cbtSyncExternal.Font = New System.Drawing.Font(Me.cbtSyncExternal.Font.FontFamily, (Me.cbtSyncExternal.Font.Size * 100 / g.DpiX))
            Me.cbtSynchronize.Font = New System.Drawing.Font(Me.cbtSynchronize.Font.FontFamily, (Me.cbtSynchronize.Font.Size * 100 / g.DpiX))
            Me.cbtCancel.Font = New System.Drawing.Font(Me.cbtCancel.Font.FontFamily, (Me.cbtCancel.Font.Size * 100 / g.DpiX))

            Me.lblDescriptionFinalComunicate.Font = New System.Drawing.Font(Me.lblDescriptionFinalComunicate.Font.FontFamily, (Me.lblDescriptionFinalComunicate.Font.Size * 100 / g.DpiX), System.Drawing.FontStyle.Bold)

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        End If
        ' The Graphics from CreateGraphics is only needed to read DpiX and is disposed here.
        g.Dispose()
    End Sub

    Private Sub dlgSynchronizer_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown


        Me.Text = "Synchronization - " & Vessel.VesselName

        Me.dbgSyncProgress.Rows.Clear()
        ' Mail synchronization swaps the extensions by side: a ship generates .vuz files and loads
        ' .ouz files, and an office does the reverse. Any other DBSystem leaves both labels
        ' unchanged. Non-mail types clear them.
        If Vessel.SynchronizationType = "Mail" Then
            Select Case Vessel.DBSystem
                Case "Ship"
                    Me.lblLastGenerated.Text = "Last synchronization file generated: " & Vessel.VesselPrefix & "-" & NumExtender(Vessel.VesselStatus.LastUpdateGenerated.ToString, 5) & ".vuz" & " (" & Vessel.VesselStatus.LastUpdateGeneratedDate.ToShortDateString & ")"
                    Me.lblLastGenerated.Refresh()
                    Me.lblLastLoaded.Text = "Last synchronization file loaded: " & Vessel.VesselPrefix & "-" & NumExtender(Vessel.VesselStatus.LastUpdateLoaded.ToString, 5) & ".ouz" & " (" & Vessel.VesselStatus.LastUpdateLoadedDate.ToShortDateString & ")"
                    Me.lblLastLoaded.Refresh()
                Case "Office"
                    Me.lblLastGenerated.Text = "Last synchronization file generated: " & Vessel.VesselPrefix & "-" & NumExtender(Vessel.VesselStatus.LastUpdateGenerated.ToString, 5) & ".ouz" & " (" & Vessel.VesselStatus.LastUpdateGeneratedDate.ToShortDateString & ")"
                    Me.lblLastGenerated.Refresh()
                    Me.lblLastLoaded.Text = "Last synchronization file loaded: " & Vessel.VesselPrefix & "-" & NumExtender(Vessel.VesselStatus.LastUpdateLoaded.ToString, 5) & ".vuz" & " (" & Vessel.VesselStatus.LastUpdateLoadedDate.ToShortDateString & ")"
                    Me.lblLastLoaded.Refresh()
            End Select
        Else
            Me.lblLastGenerated.Text = ""
            Me.lblLastGenerated.Refresh()
            Me.lblLastLoaded.Text = ""
            Me.lblLastLoaded.Refresh()
        End If
        ' Buttons are set up after the labels are filled, and before an automatic run starts.
        procSetUpButtons()


        ' An automatic run needs no user input. The form closes as soon as SynchronizeVessel
        ' returns, and FormClosed records the result.
        If flagAutosynchronization Then
            SynchronizeVessel()
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Called from the constructor. When the stored configuration is valid, it is written to the
    ''' registry and copied into the shared FTP and MySQL settings that later connections read.
    ''' Otherwise both stay as they were. Timeout and port are kept as strings.
    ''' </summary>
    Private Sub procUpdateServersConfiguration()
        Dim ServersConf As New clsServersConfiguration(Me.Vessel.VesselsConnectionString)
        If ServersConf.IsValidConfiguration Then
            ServersConf.SaveDataServersToRegistry()

            With frmZALVINIA.ZALVINIA
                .FTPServer = ServersConf.FTPServerName
                .FTPLogin = ServersConf.FTPServerLogin
                .FTPPassword = ServersConf.FTPSeverPassword
                .UsersRoot = ServersConf.FTPUsersRoot
                .UpgradeRoot = ServersConf.FTPUpgradeRoot

                .MySQLServer = ServersConf.MySQLSeverName
                .MySQLLogin = ServersConf.MySQLSeverLogin
                .MySQLPassword = ServersConf.MySQLSeverPassword
                .MySQLTimeOut = ServersConf.MySQLTimeout.ToString
                .MySQLPort = ServersConf.MySQLPortNumber.ToString
                .MySQLUsersDatabase = ServersConf.MySQLDatabaseName

            End With


        End If
    End Sub


    'Ship SW version only
    Private Sub procClearExportData()
        ' A new synchronizer replaces any earlier one, so SyncProgress read at close time refers
        ' to this object.
        Synchronizer = New clsSynchronizer(Vessel, VesselsConnectionString, frmZALVINIA.ZALVINIA.Notifications, ArchiveFilesList)
        If Synchronizer.ClearExportData Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Export data cleared", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Export data not cleared", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Same work as procClearExportData, but it shows no message and returns the outcome to a
    ''' caller outside the form.
    ''' </summary>
    Public Function ClearExportDataFun() As Boolean
        Synchronizer = New clsSynchronizer(Vessel, VesselsConnectionString, frmZALVINIA.ZALVINIA.Notifications, ArchiveFilesList)
        If Synchronizer.ClearExportData Then
            Return True
        Else
            Return False
        End If
    End Function


    'Ship SW version only
    Private Function funCheckFTPConnection() As Integer
        Dim Result As Integer = 0
        Me.lblDescriptionFTPConnection.Text = "Checking internet connection...please wait"
        Me.picSyncStatusFTPConnection.Image = My.Resources.WaitAnim_32_1
        Me.lblDescriptionFTPConnection.Refresh()
        Me.picSyncStatusFTPConnection.Refresh()
        ' FTP is tested by a real login on port 21, with a disconnect on both outcomes. Mail
        ' counts as connected without any test. Any other SyncType leaves Result at 0 and is
        ' reported as a connection failure.
        Select Case Synchronizer.SyncType
            Case "FTP"
                With ftpSynchronizer
                    If .Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then

                        Result = 1
                        .Disconnect()
                    Else

                        Result = 0
                        .Disconnect()

                    End If
                End With
            Case "Mail"
                Result = 1
        End Select

        ' Result is only ever 0 or 1 here, so exactly one case sets the return value. On failure
        ' SyncProgress is reset to 0, which FormClosed reports as "Not synchronized".
        Select Case Result
            'Connection with FTP server failed
            Case 0
                Me.lblDescriptionFTPConnection.Text = "Internet connection disabled"
                Me.picSyncStatusFTPConnection.Image = My.Resources.Cross_32
                Me.lblDescriptionFTPConnection.Refresh()
                Me.picSyncStatusFTPConnection.Refresh()
                Me.Synchronizer.SyncProgress = 0
                funCheckFTPConnection = 0

                'Connection with FTP server OK
            Case 1
                Me.lblDescriptionFTPConnection.Text = "Internet connection enabled"
                Me.picSyncStatusFTPConnection.Image = My.Resources.Ok_24
                Me.lblDescriptionFTPConnection.Refresh()
                Me.picSyncStatusFTPConnection.Refresh()
                funCheckFTPConnection = 1
        End Select

    End Function


    'Ship SW version only
    Private Function funGenerateExport() As Integer
        ' Already synchronized export data is cleared first, so only pending data goes into the
        ' new file.
        Me.lblDescriptionExportGeneration.Text = "Compacting export information...please wait"
        Me.picSyncStatusExportGeneration.Image = My.Resources.WaitAnim_32_1
        Me.lblDescriptionExportGeneration.Refresh()
        Me.picSyncStatusExportGeneration.Refresh()
        Synchronizer.ClearExportDataSynchronized()

        Me.lblDescriptionExportGeneration.Text = "Generating export information...please wait"
        Me.picSyncStatusExportGeneration.Image = My.Resources.WaitAnim_32_1
        Me.lblDescriptionExportGeneration.Refresh()
        Me.picSyncStatusExportGeneration.Refresh()
        ' GenerateExportFile returns 1 for a new file, 0 when there is nothing to export and -1 on
        ' failure. Any other value matches no case, and the function returns its default of 0.
        ' Only code 1 moves the counter. The status is refreshed first so the increment builds on
        ' the stored value: 41 becomes 42, dated today.
        Select Case Synchronizer.GenerateExportFile
            Case 1
                Me.lblDescriptionExportGeneration.Text = "Export information generated"
                Me.picSyncStatusExportGeneration.Image = My.Resources.Ok_24
                Me.lblDescriptionExportGeneration.Refresh()
                Me.picSyncStatusExportGeneration.Refresh()
                Me.Vessel.VesselStatus.Refresh()
                Me.Vessel.VesselStatus.LastUpdateGenerated += 1
                Me.Vessel.VesselStatus.LastUpdateGeneratedDate = DateTime.Today
                Me.Vessel.VesselStatus.UpdateEdit()

                funGenerateExport = 1
            Case -1
                Me.lblDescriptionExportGeneration.Text = "Export information generation failed"
                Me.picSyncStatusExportGeneration.Image = My.Resources.Cross_32
                Me.lblDescriptionExportGeneration.Refresh()
                Me.picSyncStatusExportGeneration.Refresh()

                funGenerateExport = -1
            Case 0
                Me.lblDescriptionExportGeneration.Text = "No export information to generate"
                Me.picSyncStatusExportGeneration.Image = My.Resources.Ok_24
                Me.lblDescriptionExportGeneration.Refresh()
                Me.picSyncStatusExportGeneration.Refresh()

                funGenerateExport = 0
        End Select
    End Function


    ''' <summary>
    ''' Sends the compressed export file by FTP, by a file saved for mail (ship), or by SMTP
    ''' (office). It returns 1 on success and -1 on any failure, including a missing file. A Result
    ''' that matches no path stays 0, and then the function returns 0 with no label change.
    ''' </summary>
    Private Function funSendExport() As Integer
        Dim Result As Integer
        Dim dtFTPFiles As New System.Data.DataTable
        Dim ExportFileSize As String = ""
        Dim Attempt As Integer

        ' 800 bytes shows as "800 B". 1536 bytes shows as 1536 / 1024 = 1.5, formatted to one
        ' decimal as "1.5 kB".
        Select Case Synchronizer.SyncExportFileSize
            Case Is < 1024
                ExportFileSize = Synchronizer.SyncExportFileSize.ToString & " B"
            Case Is >= 1024
                ExportFileSize = FormatNumber(Synchronizer.SyncExportFileSize / 1024, 1) & " kB"
        End Select

        Me.lblDescriptionExportSending.Text = "Sending export information (" & ExportFileSize & ") to send..."
        Me.picSyncStatusExportSending.Image = My.Resources.WaitAnim_32_1
        Me.lblDescriptionExportSending.Refresh()
        Me.picSyncStatusExportSending.Refresh()

        ' flagPBarSelected routes the FTP Progress events to pbarExport. For FTP, Maximum is set
        ' to the file size before the transfer, because the progress handler writes
        ' BytesTransferred straight into Value.
        flagPBarSelected = "Export"
        Me.pbarExport.Visible = True

        Select Case Synchronizer.SyncType
            Case "FTP"
                Me.pbarExport.Maximum = CInt(Synchronizer.SyncExportFileSize)
                Dim i As Integer
                Dim FileSize As Long
                Dim fiExport As System.IO.FileInfo
                With ftpSynchronizer
                    Try
                        If .Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then
                            ' Up to three uploads are tried. After each one, the remote folder is
                            ' listed and the entry with the same name must match the local file
                            ' length. A matching size stops the retries. A wrong size, an absent
                            ' entry or a failed Put leads to another attempt.
                            For Attempt = 1 To 3
                                If .Put(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed, Synchronizer.SyncNetworkFilePath & Synchronizer.SyncFileNameCompressed) Then
                                    dtFTPFiles.Clear()
                                    .CurrentWorkingDirectory = Synchronizer.SyncNetworkFilePath
                                    dtFTPFiles = .List
                                    ' Preset to -1, so a file missing from the listing counts as a
                                    ' failed attempt.
                                    Result = -1
                                    For i = 0 To dtFTPFiles.Rows.Count - 1
                                        Dim FileName As String = CStr(dtFTPFiles.Rows(i)("NAME"))
                                        FileSize = CLng(dtFTPFiles.Rows(i)("SIZE"))
                                        If FileName = Synchronizer.SyncFileNameCompressed Then
                                            fiExport = New System.IO.FileInfo(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed)
                                            If FileSize = fiExport.Length Then
                                                Result = 1
                                                Exit For
                                            Else
                                                Result = -1
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    If Result = 1 Then
                                        Exit For
                                    End If
                                Else
                                    Result = -1
                                End If
                            Next
                            .Disconnect()
                            ' The local export file is deleted only after an upload whose size was
                            ' verified.
                            If Result = 1 Then System.IO.File.Delete(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed)
                        Else
                            Result = -1
                        End If
                    Catch ex As Exception
                        ' Any exception during connect, upload or listing ends the FTP stage with
                        ' -1 and closes the connection.
                        Result = -1
                        .Disconnect()
                    End Try
                End With

            Case "Mail"
                ' Mail has no byte-level progress, so the bar runs from 0 to 1 and is set to 1
                ' only after a successful SMTP send.
                Me.pbarExport.Maximum = 1
                Select Case frmZALVINIA.ZALVINIA.DBSystem
                    Case "Ship"
                        Me.dlgSaveExportFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                        Me.dlgSaveExportFile.Filter = "Vessel synchronization file | *.vuz"
                        Me.dlgSaveExportFile.FileName = Synchronizer.SyncFileNameCompressed
                        ' The ship side reports success whether the user saves a copy or cancels,
                        ' because the file stays in the export folder either way. Only the message
                        ' differs.
                        If Me.dlgSaveExportFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                            System.IO.File.Copy(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed, Me.dlgSaveExportFile.FileName, True)
                            Result = 1
                            DevExpress.XtraEditors.XtraMessageBox.Show("Send synchronization file: " & Synchronizer.SyncFileNameCompressed & " as an attachment to mail address: " & Vessel.VoyagerMailAddress & vbLf & "Synchronization file has been also saved in folder: " & Synchronizer.SyncExportFilePath, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            DevExpress.XtraEditors.XtraMessageBox.Show("Synchronization file: " & Synchronizer.SyncFileNameCompressed & " - generated and saved in folder: " & Synchronizer.SyncExportFilePath, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Result = 1
                            DevExpress.XtraEditors.XtraMessageBox.Show("Send synchronization file: " & Synchronizer.SyncFileNameCompressed & " as an attachment to mail address: " & Vessel.VoyagerMailAddress, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Case "Office"
                        ' SMTP uses port 25 with SSL enabled and sends from the mail address in
                        ' the shared settings to the vessel's address.
                        Dim smtpExport As New System.Net.Mail.SmtpClient(Vessel.VoyagerSMTPServer, 25)
                        smtpExport.Credentials = New System.Net.NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                        smtpExport.EnableSsl = True
                        Dim maVessel As New System.Net.Mail.MailAddress(Vessel.VesselMailAddress)
                        Dim msgExport As New System.Net.Mail.MailMessage
                        msgExport.From = New System.Net.Mail.MailAddress(Vessel.VoyagerMailAddress)
                        msgExport.To.Add(maVessel)
                        msgExport.IsBodyHtml = False
                        msgExport.Subject = "VOYAGER - synchronization file for vessel - " & Vessel.VesselName
                        ' The folder in the body is built from the prefix: characters 4 and 5,
                        ' then characters 0 to 3, then "-server", then a fixed subfolder, the
                        ' prefix and "\Import". Prefix "ABCDEF" gives
                        ' "EFABCD-server\…\ABCDEF\Import". A prefix shorter than six characters
                        ' makes Substring throw.
                        msgExport.Body = "VOYAGER - synchronization file" & vbLf & "Save enclosure to folder:" & vbLf & Vessel.VesselPrefix.Substring(4, 2) & Vessel.VesselPrefix.Substring(0, 4) & "-server\VOYAGER\" & Vessel.VesselPrefix & "\Import" & vbLf & vbLf & "After saving - run synchronization."
                        If System.IO.File.Exists(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed) Then
                            Dim attExport As New System.Net.Mail.Attachment(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed)
                            msgExport.Attachments.Add(attExport)
                        Else
                            Result = -2
                        End If

                        ' With no attachment the result is -2. A failed send deletes the export
                        ' file and gives -1.
                        If msgExport.Attachments.Count <> 0 Then
                            Try
                                smtpExport.Send(msgExport)
                                Me.pbarExport.Value = 1
                                Result = 1
                            Catch ex As Exception
                                msgExport.Dispose()
                                Try
                                    System.IO.File.Delete(Synchronizer.SyncExportFilePath & Synchronizer.SyncFileNameCompressed)
                                    Result = -1
                                Catch ex2 As Exception
                                    Result = -1
                                End Try
                            End Try
                        Else
                            Result = -2
                        End If
                        msgExport.Dispose()
                        smtpExport.Dispose()
                End Select
        End Select

        Me.pbarExport.Visible = False

        ' Code -2 gets its own "Export file not found" text but returns -1 like any failure. Only
        ' success advances SyncProgress, to 3.
        Select Case Result
            Case 1
                Me.lblDescriptionExportSending.Text = "Export information sent (" & ExportFileSize & ")"
                Me.picSyncStatusExportSending.Image = My.Resources.Ok_24
                Me.lblDescriptionExportSending.Refresh()
                Me.picSyncStatusExportSending.Refresh()
                Me.Synchronizer.SyncProgress = 3
                funSendExport = 1
            Case -1
                Me.lblDescriptionExportSending.Text = "Export information sending failed"
                Me.picSyncStatusExportSending.Image = My.Resources.Cross_32
                Me.lblDescriptionExportSending.Refresh()
                Me.picSyncStatusExportSending.Refresh()
                funSendExport = -1
            Case -2
                Me.lblDescriptionExportSending.Text = "Export file not found"
                Me.picSyncStatusExportSending.Image = My.Resources.Cross_32
                Me.lblDescriptionExportSending.Refresh()
                Me.picSyncStatusExportSending.Refresh()
                funSendExport = -1
        End Select
    End Function


End Class
