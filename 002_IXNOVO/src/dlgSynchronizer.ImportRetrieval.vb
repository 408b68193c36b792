' Fetches incoming synchronization files into the local import folder, then runs the loading and
' export-log stages, updating each stage's label and status picture as it goes. funRetriveImports
' fills Synchronizer.ImportFiles and Synchronizer.ImportLogs, keyed by file name, from one of
' three sources: an FTP folder (with size and archive checks and up to three download attempts per
' file), POP3 mail attachments, or files already in the import folder. funLoadImport hands over to
' Synchronizer.LoadImportFiles, and funGenerateExportLog to Synchronizer.GenerateExportLog. Only
' their non-failing outcomes advance Synchronizer.SyncProgress, to 4, 5 and 6.
Imports Evvotra
Imports System.Net
Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.IO

Imports OpenPop.Pop3
Imports OpenPop.Mime

Partial Public Class dlgSynchronizer
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Export"

    ''' <summary>
    ''' Returns the number of entries collected into ImportFiles and ImportLogs together, 0 when
    ''' there was nothing to fetch, or -1 when connecting, listing or reading mail failed. The
    ''' internal code -2, for a gap in mailed update numbers, is shown to the user and may be mailed
    ''' to the vessel, but it is returned as -1. If Synchronizer.SyncType is neither "FTP" nor
    ''' "Mail", or the DBSystem matches no branch, nothing is collected and the result is 0.
    ''' </summary>
    Private Function funRetriveImports() As Integer

        Dim tblFiles As New DataTable
        Dim i As Integer
        Dim n As Integer

        Dim strZALVINIA As String
        Dim k As Integer
        Dim lngFileBytes As Long

        ' flagSuccess keeps its starting True through the whole FTP branch, where a stored Get
        ' result is compared against it. The mail branch sets it per message.
        Dim flagSuccess As Boolean = True
        Dim messageCount As Integer
        Dim message As OpenPop.Mime.Message
        Dim lngAttachmentSize As Long
        Dim strAttachmentSize As String
        Dim strFile As String
        Dim strNoGapsCheck As String

        ' strNoGapsCheck stays "" unless the mail branch finds a gap. The -2 handling at the end
        ' reads it to build the notice.
        k = 0
        strAttachmentSize = ""
        lngAttachmentSize = 0
        strNoGapsCheck = ""

        lblDescriptionExportRetriving.Text = "Retriving import information...please wait"
        picSyncStatusExportRetriving.Image = My.Resources.WaitAnim_32_1
        lblDescriptionExportRetriving.Refresh()
        picSyncStatusExportRetriving.Refresh()

        ' flagPBarSelected is the form field that names the active progress bar. funSendImportLog
        ' sets it to "Log" for its own bar.
        flagPBarSelected = "Import"
        pbarImport.Visible = True

        Select Case Synchronizer.SyncType
            Case "FTP" 'Via FTP
                With ftpSynchronizer
                    ' Both lists are cleared before connecting. A failed connection therefore
                    ' leaves them empty instead of holding an earlier run's names.
                    Synchronizer.ImportFiles.Clear()
                    Synchronizer.ImportLogs.Clear()
                    ' Port 21 is fixed. If Connect returns False, nothing runs until the Else that
                    ' sets n to -1, and there is nothing to disconnect.
                    If .Connect(frmZALVINIA.ZALVINIA.FTPServer, 21, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword) Then
                        ' Changing directory first makes List return the contents of
                        ' SyncNetworkFilePath. That is the same folder that every Get and
                        ' DeleteFile path below is built on.
                        .CurrentWorkingDirectory = Synchronizer.SyncNetworkFilePath
                        Try
                            tblFiles = .List
                            ' Here n holds the listing's row count only to choose the branch.
                            ' After downloading, it is replaced by the number of accepted entries.
                            n = tblFiles.Rows.Count
                            If n > 0 Then
                                'Count file size
                                For i = 0 To tblFiles.Rows.Count - 1
                                    ' Every listed row counts toward the total, including names
                                    ' that are later skipped by suffix or by IsPlainFileName.
                                    lngAttachmentSize = lngAttachmentSize + CLng(tblFiles.Rows(i).Item("SIZE"))
                                Next
                                Try
                                    ' The shown total is the listing's sum less
                                    ' SyncExportFileSize. For example, listed sizes of 1000, 2000
                                    ' and 3000 bytes with an export size of 1000 give 5000, shown
                                    ' as "4.9 kB" (5000 / 1024 = 4.88, one decimal). If reading or
                                    ' subtracting throws, the catch keeps the unreduced sum.
                                    lngAttachmentSize = lngAttachmentSize - Synchronizer.SyncExportFileSize
                                Catch ex As Exception
                                    lngAttachmentSize = lngAttachmentSize
                                End Try
                                ' The figure is stored on Synchronizer as SyncImportFileSize as
                                ' well as being shown in the label.
                                Synchronizer.SyncImportFileSize = lngAttachmentSize
                                Select Case Synchronizer.SyncImportFileSize
                                    Case Is < 1024
                                        strAttachmentSize = CStr(Synchronizer.SyncImportFileSize) & " B"
                                    Case Is >= 1024
                                        strAttachmentSize = FormatNumber(Synchronizer.SyncImportFileSize / 1024, 1) & " kB"
                                End Select
                                lblDescriptionExportRetriving.Text = "Retriving import information (" & strAttachmentSize & ") to retrive..."
                                ' The bar's maximum is the same byte total as the one in the
                                ' label.
                                pbarImport.Maximum = CInt(lngAttachmentSize)

                                ' The database side decides which suffixes are fetched. "Ship"
                                ' takes names ending in ouz, olz, ou_ and ol_, and "Office" takes
                                ' vuz, vlz, vu_ and vl_. Any other name matches no case and stays
                                ' on the server untouched.
                                Select Case frmZALVINIA.ZALVINIA.DBSystem
                                    Case "Ship"
                                        For i = 0 To tblFiles.Rows.Count - 1
                                            strZALVINIA = CStr(tblFiles.Rows(i).Item("NAME"))
                                            ' Names that contain invalid file-name characters, and
                                            ' "." or "..", are skipped before they are joined to
                                            ' either folder path.
                                            If Not IsPlainFileName(strZALVINIA) Then Continue For
                                            ' The listed size is kept so it can be compared with
                                            ' the length of the downloaded file.
                                            lngFileBytes = CLng(tblFiles.Rows(i).Item("SIZE"))

                                            ' The case is chosen by the last three characters of
                                            ' the name. For example, "a.ouz" gives "ouz".
                                            Select Case strZALVINIA.Substring(strZALVINIA.Length - 3, 3)
''                                               Respond file
                                                Case "ouz"
                                                    ' Up to three attempts. Each attempt stores Get's
                                                    ' result under the file name, then either keeps the
                                                    ' entry and leaves the loop, or removes it so that
                                                    ' the next attempt's Add can reuse the key. A
                                                    ' download whose local length equals the listed size
                                                    ' ends the loop. If it also passes
                                                    ' TestCompressedFile it stays listed; if not, it is
                                                    ' dropped without retry. The remote copy is deleted
                                                    ' in both cases. A False result, a size mismatch or
                                                    ' an exception removes the entry and tries again.
                                                    For k = 1 To 3
                                                        ' The third argument is 0 in every Get call. The
                                                        ' returned value is what the tests below read as the
                                                        ' download's outcome.
                                                        Synchronizer.ImportFiles.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportFiles(strZALVINIA) Then
                                                                If Synchronizer.ImportFiles(strZALVINIA) = flagSuccess Then


                                                                    ' The local length is read after Get has returned.
                                                                    ' It is compared with the size the server listed
                                                                    ' before the download.
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            ' The remote file is deleted only after the length
                                                                            ' and archive checks. A file whose download fails
                                                                            ' all three attempts is therefore still there for
                                                                            ' the next listing.
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                                            ' A file that arrives at full length but fails the
                                                                            ' archive test is also removed from the server. The
                                                                            ' Exit For below then stops further attempts, so it
                                                                            ' is not downloaded again.
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        ' This exit is reached only after the length check
                                                                        ' passed, whether or not the archive test did.
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            ' An exception from FileInfo, TestCompressedFile or
                                                            ' DeleteFile drops the entry and lets the next
                                                            ' attempt download again. If DeleteFile fails on all
                                                            ' three attempts, the file ends with no entry even
                                                            ' though it was received correctly.
                                                            Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                        End Try
                                                    Next

                                                    ' Ends this suffix case, so the loop moves on to the
                                                    ' next listed name.
                                                    Exit Select
''                                               Respond log
                                                Case "olz"
                                                    ' Same three-attempt download, length check, archive
                                                    ' test and remote deletion as the ouz case. The
                                                    ' difference is that the entry is kept in ImportLogs
                                                    ' instead of ImportFiles.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
''                                               Respond update log
                                                Case "ou_"
                                                    ' Names ending in ou_ are also collected into
                                                    ' ImportLogs, with the same attempts and checks.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
''                                               Respond update log
                                                Case "ol_"
                                                    ' Names ending in ol_ are also collected into
                                                    ' ImportLogs, with the same attempts and checks.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next

                                                    Exit Select
                                            End Select
                                        Next

                                    ' The Office side repeats the Ship loop with its own suffixes.
                                    ' Names ending in vuz go to ImportFiles, and those ending in
                                    ' vlz, vu_ and vl_ go to ImportLogs.
                                    Case "Office"
                                        For i = 0 To tblFiles.Rows.Count - 1
                                            strZALVINIA = CStr(tblFiles.Rows(i).Item("NAME"))
                                            If Not IsPlainFileName(strZALVINIA) Then Continue For
                                            lngFileBytes = CLng(tblFiles.Rows(i).Item("SIZE"))

                                            Select Case strZALVINIA.Substring(strZALVINIA.Length - 3, 3)
''                                               database
                                                Case "vuz"
                                                    ' Same three-attempt download and checks as the Ship
                                                    ' cases. Entries are kept in ImportFiles.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportFiles.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportFiles(strZALVINIA) Then
                                                                If Synchronizer.ImportFiles(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportFiles.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
''                                               log
                                                Case "vlz"
                                                    ' Names ending in vlz are collected into ImportLogs
                                                    ' with the same attempts and checks.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
''                                               update log
                                                Case "vu_"
                                                    ' Names ending in vu_ are collected into ImportLogs
                                                    ' with the same attempts and checks.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
''                                               update log
                                                Case "vl_"
                                                    ' Names ending in vl_ are collected into ImportLogs
                                                    ' with the same attempts and checks.
                                                    For k = 1 To 3
                                                        Synchronizer.ImportLogs.Add(strZALVINIA, .Get(Synchronizer.SyncNetworkFilePath & strZALVINIA, _
                                                                             Synchronizer.SyncImportFilePath & strZALVINIA, 0))
                                                        Try
                                                            If Synchronizer.ImportLogs(strZALVINIA) Then
                                                                If Synchronizer.ImportLogs(strZALVINIA) = flagSuccess Then
                                                                    Dim finfoImportFile As New FileInfo(Synchronizer.SyncImportFilePath & strZALVINIA)
                                                                    If lngFileBytes = finfoImportFile.Length Then
                                                                        If Synchronizer.TestCompressedFile(Synchronizer.SyncImportFilePath & strZALVINIA) Then
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        Else
                                                                            'Remove
                                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                            .DeleteFile(Synchronizer.SyncNetworkFilePath & strZALVINIA)
                                                                        End If
                                                                        Exit For
                                                                    Else
                                                                        'Remove
                                                                        Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                                    End If
                                                                End If
                                                            Else
                                                                'Remove
                                                                Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                            End If
                                                        Catch ex As Exception
                                                            Synchronizer.ImportLogs.Remove(strZALVINIA)
                                                        End Try
                                                    Next
                                                    Exit Select
                                            End Select
                                        Next
                                End Select

                                ' The result counts accepted entries in both lists, not rows in
                                ' the listing. For example, five listed names, of which two have
                                ' other suffixes and one fails all three attempts, give 2.
                                n = Synchronizer.ImportFiles.Count + Synchronizer.ImportLogs.Count
                            ElseIf n = 0 Then
                                ' An empty remote folder gives 0, which is reported as "No import
                                ' information" and not as a failure.
                                n = 0
                            End If
                            ' Disconnect is inside the Try. If closing the connection throws, the
                            ' result also becomes -1, even when files were fetched.
                            .Disconnect()
                        Catch ex As Exception
                            ' The nested Try lets the failure be recorded as -1 even when the
                            ' connection cannot be closed.
                            Try
                                .Disconnect()
                            Catch
                            End Try
                            n = -1 'Problem with retrive files list
                        End Try
                    Else
                        n = -1 'Problem with connection 
                    End If

                End With
            Case "Mail" 'Via Mail
                Select Case frmZALVINIA.ZALVINIA.DBSystem
                    Case "Office"
                        ' Only the Office side reads a mailbox. The Ship side below takes files
                        ' that are already in the import folder.
                        Synchronizer.ImportFiles.Clear()
                        Synchronizer.ImportLogs.Clear()
                        Dim Pop3Client As New Pop3Client
                        Try
                            ' Connects over POP3 on port 110 with the SSL argument False, then
                            ' logs in with the voyager mail account. If either call throws,
                            ' control goes to the catch and the result is -1.
                            Pop3Client.Connect(Vessel.VoyagerPOP3Server, 110, False)
                            Pop3Client.Authenticate(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                            ' If Connected is False after login, the whole block is skipped. n
                            ' keeps 0, and the stage reports "No import information".
                            If Pop3Client.Connected Then
                                ' POP3 numbers messages from 1 to the message count, so both loops
                                ' below start at 1.
                                messageCount = Pop3Client.GetMessageCount()
                                i = 0
                                For i = 1 To messageCount
                                    'calculate mail size
                                    lngAttachmentSize = lngAttachmentSize + Pop3Client.GetMessageSize(i)
                                Next i

                                ' The total covers whole messages, not just attachments. For
                                ' example, three messages of 500 bytes give 1500, shown as "1.5
                                ' kB" (1500 / 1024 = 1.46, one decimal).
                                Select Case lngAttachmentSize
                                    Case Is < 1024
                                        strAttachmentSize = CStr(lngAttachmentSize) & " B"
                                    Case Is >= 1024
                                        strAttachmentSize = FormatNumber(lngAttachmentSize / 1024, 1) & " kB"
                                End Select
                                lblDescriptionExportRetriving.Text = "Retriving import information (" & strAttachmentSize & ") to retrive..."
                                pbarImport.Maximum = CInt(lngAttachmentSize)

                                ' Each message is downloaded in full. Every attachment in it is
                                ' examined, so one message can supply several files.
                                For i = 1 To messageCount
                                    flagSuccess = False
                                    k = 1
''                                   Download whole mail and check if .vuz attachment is there and write it to the import directory.
                                    message = Pop3Client.GetMessage(i, Nothing)
                                    flagSuccess = True
                                    If flagSuccess Then
                                        For Each _messagePart As OpenPop.Mime.MessagePart In message.FindAllAttachments()
                                            strFile = _messagePart.FileName
                                            ' An attachment is accepted only if its name starts
                                            ' with Vessel.VesselPrefix, ends with "vuz" and passes
                                            ' IsPlainFileName. This matters because the name is
                                            ' appended to SyncImportFilePath.
                                            If (strFile.StartsWith(Vessel.VesselPrefix) And strFile.EndsWith("vuz")) AndAlso IsPlainFileName(strFile) Then
                                                ' WriteAllBytes replaces any existing file of that
                                                ' name. The file is written before its number is
                                                ' checked, so an update already loaded is still
                                                ' written to disk but not listed.
                                                System.IO.File.WriteAllBytes(Synchronizer.SyncImportFilePath & strFile, _messagePart.Body)
                                                Try
                                                    ' The five characters at zero-based positions 7 to
                                                    ' 11 are read as the update number. For example,
                                                    ' "00042" gives 42, which is listed when
                                                    ' LastUpdateLoaded is 41 but not when it is 42. A
                                                    ' name too short or not numeric there, or an
                                                    ' exception from Add, is swallowed: the file stays
                                                    ' written but unlisted.
                                                    If CInt(strFile.Substring(7, 5)) > Vessel.VesselStatus.LastUpdateLoaded Then
                                                        Synchronizer.ImportFiles.Add(strFile, True)
                                                    End If
                                                Catch ex As Exception
                                                End Try
                                            End If
                                        Next
                                    End If
                                Next i

                                ' funCheckNoGaps receives the collected updates and returns ""
                                ' when it reports nothing missing. Any other text names the
                                ' missing files and is shown to the user.
                                strNoGapsCheck = funCheckNoGaps(Synchronizer.ImportFiles)
                                If strNoGapsCheck = "" Then
                                    ' The mailbox is emptied only when there is no gap. On a gap,
                                    ' every message stays on the server for a later run. POP3
                                    ' carries out deletions when the session is closed by the
                                    ' Disconnect below.
                                    Pop3Client.DeleteAllMessages()
                                    n = Synchronizer.ImportFiles.Count
                                Else
                                    Call XtraMessageBox.Show("Synchronization can not be done. Files: " & strNoGapsCheck & " are missing.", "Info", _
                                                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    ' -2 is only an internal code here. The final Select shows it
                                    ' as missing files, may notify the vessel, and then returns
                                    ' -1.
                                    n = -2
                                End If
                                Pop3Client.Disconnect()
                            End If
                        Catch ex As Exception
                            ' Disconnect is attempted only while the client still reports a
                            ' connection, so a failed connect does not throw again here.
                            If Pop3Client.Connected Then Pop3Client.Disconnect()
                            n = -1 'Problem with retrive mail
                        End Try
                    Case "Ship"
                        Synchronizer.ImportFiles.Clear()
                        Synchronizer.ImportLogs.Clear()
                        ' On a ship using mail nothing is downloaded. Every .ouz file already in
                        ' the import folder is listed as a successful entry.
                        Dim dirImport As New DirectoryInfo(Synchronizer.SyncImportFilePath)
                        Dim arrImportFiles As FileInfo() = dirImport.GetFiles("*.ouz")
                        For i = 0 To arrImportFiles.Count - 1
                            Synchronizer.ImportFiles.Add(arrImportFiles.ElementAt(i).Name, True)
                        Next
                        n = Synchronizer.ImportFiles.Count
                End Select

        End Select

        pbarImport.Visible = False

        ' Only the positive and 0 outcomes set SyncProgress to 4. The failure cases leave it as it
        ' was.
        Select Case n
            Case Is > 0
                ' The label shows the count of collected entries from both lists.
                lblDescriptionExportRetriving.Text = "Retrived import information (" & n.ToString & " )"
                picSyncStatusExportRetriving.Image = My.Resources.Ok_24
                lblDescriptionExportRetriving.Refresh()
                picSyncStatusExportRetriving.Refresh()
                Synchronizer.SyncProgress = 4
                funRetriveImports = n
            Case 0
                lblDescriptionExportRetriving.Text = "No import information"
                picSyncStatusExportRetriving.Image = My.Resources.Ok_24
                lblDescriptionExportRetriving.Refresh()
                picSyncStatusExportRetriving.Refresh()
                Synchronizer.SyncProgress = 4
                funRetriveImports = 0
            Case -1
                lblDescriptionExportRetriving.Text = "Import information retriving failed"
                picSyncStatusExportRetriving.Image = My.Resources.Cross_32
                lblDescriptionExportRetriving.Refresh()
                picSyncStatusExportRetriving.Refresh()
                funRetriveImports = -1
            Case -2
                lblDescriptionExportRetriving.Text = "Synchronization files missing"
                picSyncStatusExportRetriving.Image = My.Resources.Cross_32
                lblDescriptionExportRetriving.Refresh()
                picSyncStatusExportRetriving.Refresh()
                ' strNoGapsCheck is non-empty whenever n is -2, because -2 is set only when
                ' funCheckNoGaps returned text.
                If Not strNoGapsCheck = "" Then
                    ' This test reads Vessel.DBSystem, while the branch choice above used
                    ' frmZALVINIA.ZALVINIA.DBSystem.
                    If Vessel.DBSystem = "Office" Then
                        ' The notice goes out only on the Office side and only when a voyager mail
                        ' address is set. Otherwise the function goes straight to returning -1.
                        If Not Vessel.VoyagerMailAddress = "" Then
                            'Notify sender
                            Dim smtpClient As New SmtpClient(Vessel.VoyagerSMTPServer, 25)
                            smtpClient.Credentials = New NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                            smtpClient.EnableSsl = True

                            ' The mail goes from the voyager address to the vessel's address. Its
                            ' body lists the files that funCheckNoGaps reported missing.
                            Dim vesselMailAddress As New MailAddress(Vessel.VesselMailAddress)
                            Dim mail As New MailMessage
                            mail.From = New MailAddress(Vessel.VoyagerMailAddress)
                            mail.To.Add(vesselMailAddress)
                            mail.IsBodyHtml = False
                            mail.Subject = "VOYAGER - synchronization file(s) missing - " & Vessel.VesselName
                            mail.Body = "Check if synchronization files: " & strNoGapsCheck & " were sent."

                            Try
                                ' A failed send returns -1 at once. A successful send also ends in
                                ' -1 below, so the caller sees the same result either way.
                                smtpClient.Send(mail)
                            Catch ex As Exception
                                funRetriveImports = -1
                                Exit Function
                            End Try
                        End If
                    End If
                End If
                funRetriveImports = -1
        End Select
    End Function

    ''' <summary>
    ''' Accepts a name only if it is non-empty, contains none of the characters in
    ''' Path.GetInvalidFileNameChars (on Windows these include both directory separators and the
    ''' colon), and is not "." or "..". This keeps a listed or attached name to a single entry
    ''' inside the folder it is appended to. For example, "a.ouz" passes, while "..\a.ouz", "" and
    ''' ".." do not.
    ''' </summary>
    Private Shared Function IsPlainFileName(ByVal name As String) As Boolean
        Return Not String.IsNullOrEmpty(name) AndAlso _
               name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0 AndAlso _
               name <> "." AndAlso name <> ".."
    End Function

    ''' <summary>
    ''' Runs Synchronizer.LoadImportFiles and turns its result into this stage's status. A count of
    ''' 1 or more is shown and returned, and SyncProgress is set to 5; 0 also sets 5. -1 reports the
    ''' files as missing and, on the Office side with a voyager mail address set, mails the vessel
    ''' before returning -1.
    ''' </summary>
    Private Function funLoadImport() As Integer

        lblDescriptionImportLoading.Text = "Loading import information...please wait"
        picSyncStatusImportLoading.Image = My.Resources.WaitAnim_32_1
        lblDescriptionImportLoading.Refresh()
        picSyncStatusImportLoading.Refresh()

        Dim n As Integer
        ' LoadImportFiles is called once. Its result is handled by the cases 1 or more, 0 and -1.
        n = Synchronizer.LoadImportFiles()

        Select Case n
            Case Is >= 1
                lblDescriptionImportLoading.Text = "Import information loaded (" & n & " files)"
                picSyncStatusImportLoading.Image = My.Resources.Ok_24
                lblDescriptionImportLoading.Refresh()
                picSyncStatusImportLoading.Refresh()
                Synchronizer.SyncProgress = 5
                funLoadImport = n
            Case 0
                lblDescriptionImportLoading.Text = "No import information to load"
                picSyncStatusImportLoading.Image = My.Resources.Ok_24
                lblDescriptionImportLoading.Refresh()
                picSyncStatusImportLoading.Refresh()
                Synchronizer.SyncProgress = 5
                funLoadImport = 0
            Case -1
                lblDescriptionImportLoading.Text = "Import information files missing."
                picSyncStatusImportLoading.Image = My.Resources.Cross_32
                lblDescriptionImportLoading.Refresh()
                picSyncStatusImportLoading.Refresh()
                ' The notice reads Vessel.DBSystem and is sent only from the Office side. Unlike
                ' the -2 notice in funRetriveImports, its body names no files, because only the -1
                ' code is available here.
                If Vessel.DBSystem = "Office" Then
                    If Not Vessel.VoyagerMailAddress = "" Then
                        'Notify sender

                        Dim smtpClient As New SmtpClient(Vessel.VoyagerSMTPServer, 25)
                        ' Same SMTP setup as the missing-files notice in funRetriveImports: port
                        ' 25, STARTTLS through EnableSsl, and the voyager mail login.
                        smtpClient.Credentials = New NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                        smtpClient.EnableSsl = True

                        Dim vesselMailAddress As New MailAddress(Vessel.VesselMailAddress)
                        Dim mail As New MailMessage
                        mail.From = New MailAddress(Vessel.VoyagerMailAddress)
                        mail.To.Add(vesselMailAddress)
                        mail.IsBodyHtml = False
                        mail.Subject = "VOYAGER - synchronization file(s) missing - " & Vessel.VesselName
                        mail.Body = "Check if previous synchronization files were sent."

                        Try
                            ' A failed send returns -1 at once. A successful send also ends in -1,
                            ' so the notice never changes the result.
                            smtpClient.Send(mail)
                        Catch ex As Exception
                            funLoadImport = -1
                            Exit Function
                        End Try
                    End If
                End If
                funLoadImport = -1
        End Select
    End Function

    ''' <summary>
    ''' Runs Synchronizer.GenerateExportLog and maps its result to this stage's status. 1 means a
    ''' log was generated and 0 that there was none; both are returned as they are and set
    ''' SyncProgress to 6. -1 shows a cross and leaves the progress unchanged.
    ''' </summary>
    Private Function funGenerateExportLog() As Integer

        lblDescriptionExportLogGeneration.Text = "Generating export log...please wait"
        picSyncStatusExportLogGeneration.Image = My.Resources.WaitAnim_32_1
        lblDescriptionExportLogGeneration.Refresh()
        picSyncStatusExportLogGeneration.Refresh()

        ' The generator runs once, directly in the Select, and only its results 1, -1 and 0 are
        ' handled.
        Select Case Synchronizer.GenerateExportLog()
            Case 1
                lblDescriptionExportLogGeneration.Text = "Export log generated"
                picSyncStatusExportLogGeneration.Image = My.Resources.Ok_24
                lblDescriptionExportLogGeneration.Refresh()
                picSyncStatusExportLogGeneration.Refresh()
                ' 6 follows the 5 that funLoadImport sets, and funSendImportLog sets 7 when it
                ' does not fail.
                Synchronizer.SyncProgress = 6
                funGenerateExportLog = 1
            Case -1
                lblDescriptionExportLogGeneration.Text = "Export log generation failed"
                picSyncStatusExportLogGeneration.Image = My.Resources.Cross_32
                lblDescriptionExportLogGeneration.Refresh()
                picSyncStatusExportLogGeneration.Refresh()
                funGenerateExportLog = -1
            Case 0
                lblDescriptionExportLogGeneration.Text = "No export log to generate"
                picSyncStatusExportLogGeneration.Image = My.Resources.Ok_24
                lblDescriptionExportLogGeneration.Refresh()
                picSyncStatusExportLogGeneration.Refresh()
                Synchronizer.SyncProgress = 6
                funGenerateExportLog = 0
        End Select
    End Function

#End Region

#Region "Import"

#End Region

End Class
