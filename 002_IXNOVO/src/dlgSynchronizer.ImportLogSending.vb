' Uploads the export log files waiting in Synchronizer.ExportLogs to the FTP server and shows
' progress in the export-log label, picture and progress bar. Each file is uploaded, then checked
' by finding its name in the remote directory listing and comparing the listed size with the local
' file length. A file that passes is deleted locally, and any other file gets up to three attempts
' in all. The number of verified files then picks the status shown and the result code.
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors
Imports Evvotra
Imports IXNOVO.clsEmployees

Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Send extra files to Sync deadlocks"

    ''' <summary>
    ''' Returns 1 when at least one log was uploaded and verified, 0 when there was none to send,
    ''' and -1 when logs were waiting but none was sent (Connect returned False or every upload
    ''' failed) or any exception is raised.
    ''' </summary>
    Private Function funSendImportLog() As Integer
        Dim dt = New DataTable()
        Dim x As Integer = 0
        Dim size As String = ""

        ' The size text is only for display: 512 gives "512 B" and 2560 gives 2560 / 1024 = 2.5,
        ' shown as "2.5 kB".
        If Synchronizer.SyncExportLogSize < 1024 Then
            size = CStr(Synchronizer.SyncExportLogSize) & " B"
        ElseIf Synchronizer.SyncExportLogSize >= 1024 Then
            size = FormatNumber(Synchronizer.SyncExportLogSize / (1024), 1) & " kB"
        End If
        lblDescriptionExportLogSending.Text = "Sending export log (" & size & ") to send..."
        picSyncStatusExportLogSending.Image = My.Resources.WaitAnim_32_1
        lblDescriptionExportLogSending.Refresh()
        picSyncStatusExportLogSending.Refresh()

        flagPBarSelected = "Log"
        pbarLog.Visible = True
        pbarLog.Maximum = CInt(Synchronizer.SyncExportLogSize)
        Dim totalSentFiles As Integer = 0

        With ftpSynchronizer
            Try
                ' Port 21 is fixed, and the server and credentials are read from
                ' frmZALVINIA.ZALVINIA.
                If .Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then
                    For i = 0 To Synchronizer.ExportLogs.Count - 1
                        ' A failed Put and a failed size check both fall through to the next
                        ' attempt.
                        For x = 1 To 3
                            ' ExportLogs keys are file names joined directly to the local and
                            ' remote paths, so both path values must already end with a separator.
                            If .Put(Synchronizer.SyncExportFilePath & Synchronizer.ExportLogs.ElementAt(i).Key, Synchronizer.SyncNetworkFilePath & Synchronizer.ExportLogs.ElementAt(i).Key) Then
                                dt.Clear()
                                ' The listing is taken from the remote folder so that the uploaded
                                ' file can be looked up by name.
                                .CurrentWorkingDirectory = Synchronizer.SyncNetworkFilePath
                                dt = .List
                                Dim isTransferOk As Boolean = False

                                ' Only the first row whose name matches is checked, and if no row
                                ' matches, isTransferOk stays False and the upload is tried again.
                                For j As Integer = 0 To dt.Rows.Count - 1
                                    Dim fileName As String = dt.Rows(j)!NAME
                                    Dim fileSize As Long = dt.Rows(j)!SIZE

                                    If fileName = Synchronizer.ExportLogs.ElementAt(i).Key Then
                                        Dim localFile As New FileInfo(Synchronizer.SyncExportFilePath & Synchronizer.ExportLogs.ElementAt(i).Key)

                                        If fileSize = localFile.Length Then
                                            isTransferOk = True
                                        Else
                                            isTransferOk = False
                                        End If

                                        Exit For
                                    End If
                                Next j

                                If isTransferOk Then
                                    totalSentFiles += 1
                                    ' The local file is removed only after a verified upload, so a
                                    ' file that fails all three attempts stays on disk.
                                    File.Delete(Synchronizer.SyncExportFilePath & Synchronizer.ExportLogs.ElementAt(i).Key)
                                    ' This leaves only the attempt loop, and the next log is then
                                    ' processed.
                                    Exit For
                                End If
                            End If
                        Next x

                    Next i

                    .Disconnect()
                End If
            Catch ex As Exception
                ' An exception discards any count already reached, so the result is -1 even if
                ' earlier files were sent and deleted.
                totalSentFiles = -1
                .Disconnect()
            End Try
        End With

        pbarLog.Visible = False

        ' A file that fails all three attempts does not change the count, so the result is still 1
        ' if any other file was sent. Logs waiting of which none was sent (the connection failed or
        ' every upload failed) are a failure, as an exception is.
        If totalSentFiles = 0 AndAlso Synchronizer.ExportLogs.Count > 0 Then totalSentFiles = -1

        ' SyncProgress is moved to 7 only when logs were sent or none were waiting, and a failure
        ' leaves it unchanged.
        Select Case totalSentFiles
            Case Is > 0
                lblDescriptionExportLogSending.Text = "Export log sent (" & size & ")"
                picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                lblDescriptionExportLogSending.Refresh()
                picSyncStatusExportLogSending.Refresh()
                Synchronizer.SyncProgress = 7
                Return 1
            Case 0
                lblDescriptionExportLogSending.Text = "No export log to send"
                picSyncStatusExportLogSending.Image = My.Resources.Ok_24
                lblDescriptionExportLogSending.Refresh()
                picSyncStatusExportLogSending.Refresh()
                Synchronizer.SyncProgress = 7
                Return 0
            Case -1
                lblDescriptionExportLogSending.Text = "Export log sending failed"
                picSyncStatusExportLogSending.Image = My.Resources.Cross_32
                lblDescriptionExportLogSending.Refresh()
                picSyncStatusExportLogSending.Refresh()
                Return -1
        End Select
    End Function

#End Region

End Class
