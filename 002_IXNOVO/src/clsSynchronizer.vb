' Holds the state for one vessel's synchronization run: the sync type, file names, the network,
' temp, attachment, report, export and import folders, and sorted collections of loggers and
' files. The constructor reloads the vessel record into its own clsVessel instance and reads the
' sync type and folder paths from it. It then fills the export logger collection either with new
' items or with the requested archive files. GenerateExportLog writes ImportLoggersCollection to a
' binary log in the temp folder, zips it with the compressor shared through frmZALVINIA, moves the
' zip to the export folder and records its name in ExportLogs. zipRefreshFileList mirrors the
' compressor's current entries into zipFileList.
Imports System.IO

Partial Public Class clsSynchronizer
    Implements IDisposable

#Region " Sync Variables "
    ''' <summary>
    ''' Copied from the reloaded vessel in the constructor; GenerateExportLog acts only on "FTP" and
    ''' "Mail".
    ''' </summary>
    Private _SyncType As String
    Private _SyncProgress As Int32
    Private _NumRecordsAffected As Int32

    Private _SyncFileName As String
    Private _PrevSyncFileName As String
    Private _SyncFileNameCompressed As String
    ''' <summary>
    ''' Reset and rebuilt by each GenerateExportLog call; the compressed name is always the plain
    ''' name with "z" appended.
    ''' </summary>
    Private _SyncLogName As String
    Private _SyncLogNameCompressed As String


    'Sync File Paths
    Private _SyncNetworkFilePath As String
    ''' <summary>
    ''' Each folder path is joined to file names by plain concatenation, so it must already end with
    ''' a directory separator.
    ''' </summary>
    Private _SyncTempFilePath As String
    Private _SyncAttachmentsFilePath As String
    Private _SyncReportsFilePath As String
    Private _SyncExportFilePath As String
    Private _SyncImportFilePath As String

    'File Size 
    Private _SyncExportFileSize As Long
    Private _SyncImportFileSize As Long
    ''' <summary>
    ''' Set to the byte length of the zipped log by the latest GenerateExportLog call that got as
    ''' far as zipping.
    ''' </summary>
    Private _SyncExportLogSize As Long

#End Region

#Region " Private variables "
    Private _ConnectionString As String
    Private _VesselsConnectionString As String

    ''' <summary>
    ''' Filled only by zipRefreshFileList, one row per compressor entry with size, Z size and date
    ''' columns.
    ''' </summary>
    Public zipFileList As New ListView
    Public Vessel As New clsVessel(New clsVesselPathCollection)

    Public ExportLoggersCollection As New SortedList(Of String, clsExportLogger)
    Public ErrorLoggersCollection As New SortedList(Of String, clsExportLogger)
    ''' <summary>
    ''' SortedList keeps loggers ordered by key, which GenerateExportLog relies on to pick the first
    ''' and last entries for the log name.
    ''' </summary>
    Public ImportLoggersCollection As New SortedList(Of String, clsExportLogger)

    Public InfoPanelEventsList As clsInfoPanelEventList

    Public ExportFiles As New SortedList(Of String, String)
    Public ExportAttachments As New List(Of String)
    Public ExportReports As New List(Of String)

    Public ImportFiles As New SortedList(Of String, Boolean)
    Public ImportLogs As New SortedList(Of String, Boolean)
    ''' <summary>
    ''' Maps each zipped log name placed in the export folder to False when GenerateExportLog adds
    ''' it; SortedList.Add throws if that name is already present.
    ''' </summary>
    Public ExportLogs As New SortedList(Of String, Boolean)

    Private disposedValue As Boolean = False
#End Region

#Region " Properties "
    Public Property SyncType() As String
        Get
            Return _SyncType
        End Get
        Set(ByVal value As String)
            _SyncType = value
        End Set
    End Property

    Public Property SyncProgress() As Int32
        Get
            Return _SyncProgress
        End Get
        Set(ByVal value As Int32)
            _SyncProgress = value
        End Set
    End Property

    Public Property NumRecordsAffected() As Int32
        Get
            Return _NumRecordsAffected
        End Get
        Set(ByVal value As Int32)
            _NumRecordsAffected = value
        End Set
    End Property

    Public Property SyncFileName() As String
        Get
            Return _SyncFileName
        End Get
        Set(ByVal value As String)
            _SyncFileName = value
        End Set
    End Property

    Public Property PrevSyncFileName() As String
        Get
            Return _PrevSyncFileName
        End Get
        Set(ByVal value As String)
            _PrevSyncFileName = value
        End Set
    End Property

    Public Property SyncFileNameCompressed() As String
        Get
            Return _SyncFileNameCompressed
        End Get
        Set(ByVal value As String)
            _SyncFileNameCompressed = value
        End Set
    End Property

    Public Property SyncLogName() As String
        Get
            Return _SyncLogName
        End Get
        Set(ByVal value As String)
            _SyncLogName = value
        End Set
    End Property

    Public Property SyncLogNameCompressed() As String
        Get
            Return _SyncLogNameCompressed
        End Get
        Set(ByVal value As String)
            _SyncLogNameCompressed = value
        End Set
    End Property

    Public Property SyncNetworkFilePath() As String
        Get
            Return _SyncNetworkFilePath
        End Get
        Set(ByVal value As String)
            _SyncNetworkFilePath = value
        End Set
    End Property

    Public Property SyncTempFilePath() As String
        Get
            Return _SyncTempFilePath
        End Get
        Set(ByVal value As String)
            _SyncTempFilePath = value
        End Set
    End Property

    Public Property SyncAttachmentsFilePath() As String
        Get
            Return _SyncAttachmentsFilePath
        End Get
        Set(ByVal value As String)
            _SyncAttachmentsFilePath = value
        End Set
    End Property

    Public Property SyncReportsFilePath() As String
        Get
            Return _SyncReportsFilePath
        End Get
        Set(ByVal value As String)
            _SyncReportsFilePath = value
        End Set
    End Property

    Public Property SyncExportFilePath() As String
        Get
            Return _SyncExportFilePath
        End Get
        Set(ByVal value As String)
            _SyncExportFilePath = value
        End Set
    End Property

    Public Property SyncImportFilePath() As String
        Get
            Return _SyncImportFilePath
        End Get
        Set(ByVal value As String)
            _SyncImportFilePath = value
        End Set
    End Property

    Public Property SyncExportFileSize() As Long
        Get
            Return _SyncExportFileSize
        End Get
        Set(ByVal value As Long)
            _SyncExportFileSize = value
        End Set
    End Property

    Public Property SyncImportFileSize() As Long
        Get
            Return _SyncImportFileSize
        End Get
        Set(ByVal value As Long)
            _SyncImportFileSize = value
        End Set
    End Property

    Public Property SyncExportLogSize() As Long
        Get
            Return _SyncExportLogSize
        End Get
        Set(ByVal value As Long)
            _SyncExportLogSize = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Notifications is handed to the info panel event list, and ArchiveFilesList decides which
    ''' fill routine runs; both are ByRef, but neither variable is reassigned here.
    ''' </summary>
    Public Sub New(ByVal nVessel As clsVessel, ByVal nVesselsConnectionString As String, ByRef Notifications As ArrayList, ByRef ArchiveFilesList As ArrayList)
        _SyncProgress = 0
        _ConnectionString = nVessel.DatabaseConnectionString
        _VesselsConnectionString = nVesselsConnectionString

        ' A fresh clsVessel gets nVessel's connection string and is reloaded by its ItemStamp, so
        ' the sync type and paths read below come from that reload rather than from the nVessel
        ' object itself.
        Vessel.DatabaseConnectionString = _ConnectionString
        Vessel.LoadByItemStamp(nVessel.ItemStamp)

        InfoPanelEventsList = New clsInfoPanelEventList(_VesselsConnectionString, Notifications)

        _SyncType = Vessel.SynchronizationType
        ' Fixed indexes select each folder: 0 network, 5 temp, 2 attachments, 6 reports, 3 export,
        ' 4 import, so the collection must hold entries up to index 6.
        _SyncNetworkFilePath = Vessel.VesselPaths.VesselPathCollection(0).Path
        _SyncTempFilePath = Vessel.VesselPaths.VesselPathCollection(5).Path
        _SyncAttachmentsFilePath = Vessel.VesselPaths.VesselPathCollection(2).Path
        _SyncReportsFilePath = Vessel.VesselPaths.VesselPathCollection(6).Path
        _SyncExportFilePath = Vessel.VesselPaths.VesselPathCollection(3).Path
        _SyncImportFilePath = Vessel.VesselPaths.VesselPathCollection(4).Path


        If ArchiveFilesList.Count = 0 Then
            'Fill ExportLoggersCollection With NewAndLast Items.
            'This Is true only in creation of clsSynchronizer instance(Onetime).
            FillExportLoggersCollectionNewAndLast()
        Else
            'Fill ExportLoggersCollection With All Requested Items For ArchiveFiles.
            FillExportLoggersCollectionWithArchive(ArchiveFilesList)
        End If

    End Sub

    Private Sub zipRefreshFileList()

        ' Clearing first means the list shows only what the compressor holds now.
        zipFileList.Items.Clear()

        ' The early exit keeps the UInt16 loop bound FileCount - 1 from going below zero.
        If frmZALVINIA.zipCompressor.FileCount = 0 Then Exit Sub

        For i As UInt16 = 0 To frmZALVINIA.zipCompressor.FileCount - 1
            Dim litmX As ListViewItem = zipFileList.Items.Add(frmZALVINIA.zipCompressor.GetFileName(i))

            ' Columns after the name are, in order, size, Z size and date, each as text.
            litmX.SubItems.Add(frmZALVINIA.zipCompressor.GetFileSize(i).ToString)
            litmX.SubItems.Add(frmZALVINIA.zipCompressor.GetFileSizeZ(i).ToString)
            litmX.SubItems.Add(frmZALVINIA.zipCompressor.GetFileDate(i).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Passed as the progress callback to AddFile; it ignores its arguments and always returns
    ''' True.
    ''' </summary>
    Private Function zipprogress(ByVal iFileLength As Long, ByVal iSoFar As Long, ByVal pUserData As Object) As Boolean
        Dim retval As Boolean = True

        Return retval
    End Function

    ''' <summary>
    ''' Returns 0 when there are no import loggers, and 1 when the zipped log reaches the export
    ''' folder or the sync type is "Mail". Returns -1 when no name can be built or a file step
    ''' throws. Any other sync type falls through and returns the Int32 default of 0.
    ''' </summary>
    Public Function GenerateExportLog() As Int32
        Select Case _SyncType
            Case "FTP"
                Dim iCount As Int32 = ImportLoggersCollection.Count
                If iCount = 0 Then
                    Return 0
                End If

                Dim SyncFileLogStream As FileStream = Nothing

                _SyncLogName = ""
                _SyncLogNameCompressed = ""

                ' Only "Ship" (".vl") and "Office" (".ol") yield a name; any other DBSystem leaves
                ' it empty, and the method returns -1.
                Select Case frmZALVINIA.ZALVINIA.DBSystem
                    Case "Ship"
                        ' The name joins the TimeStamp of the first and last entries in key order,
                        ' which need not be the earliest and latest TimeStamp values.
                        _SyncLogName = ImportLoggersCollection.Item(ImportLoggersCollection.Keys(0)).TimeStamp & "-" & ImportLoggersCollection.Item(ImportLoggersCollection.Keys(ImportLoggersCollection.Count - 1)).TimeStamp & ".vl"
                    Case "Office"
                        _SyncLogName = ImportLoggersCollection.Item(ImportLoggersCollection.Keys(0)).TimeStamp & "-" & ImportLoggersCollection.Item(ImportLoggersCollection.Keys(ImportLoggersCollection.Count - 1)).TimeStamp & ".ol"
                End Select

                If _SyncLogName <> "" Then
                    ' Colons become hyphens: first and last timestamps 10:15 and 11:40 on a Ship
                    ' system give 10-15-11-40.vl, and then 10-15-11-40.vlz.
                    _SyncLogName = _SyncLogName.Replace(":", "-")
                    _SyncLogNameCompressed = _SyncLogName & "z"

                    Try

                        ' FileMode.Create overwrites any earlier log of the same name in the temp
                        ' folder.
                        SyncFileLogStream = New FileStream(_SyncTempFilePath & _SyncLogName, FileMode.Create)
                        Dim SyncBinaryFileLogWriter As New BinaryWriter(SyncFileLogStream)

                        ' BinaryWriter writes each string with a length prefix; the header is the
                        ' current time as text and the vessel prefix, followed by one block per
                        ' logger.
                        SyncBinaryFileLogWriter.Write(Date.Now.ToString)
                        SyncBinaryFileLogWriter.Write(Vessel.VesselPrefix)

                        For I As Int32 = 0 To ImportLoggersCollection.Count - 1

                            ' Each record opens with two marker strings built from Chr(135) and
                            ' Chr(134). Each field is then a Chr(134)Chr(134) label followed by
                            ' its value, and a triple Chr(135) closes the record, so a reader must
                            ' consume fields in this same order.
                            SyncBinaryFileLogWriter.Write(Chr(135) & Chr(135) & "Export")
                            SyncBinaryFileLogWriter.Write(Chr(135) & Chr(134) & "E")

                            'ItemStamp
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "ItemStamp")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).ItemStamp)

                            'TimeStamp
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "TimeStamp")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).TimeStamp.ToString)

                            'TableName
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "TableName")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).TableName)

                            'TableItemStamp
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "TableItemStamp")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).TableItemStamp)

                            'SupportData
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "SupportData")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).SupportData)

                            'Operation
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "Operation")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).Operation)

                            'DBSystem
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "DBSystem")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).DBSystem)

                            'Synchronized
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "Synchronized")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).Synchronized)

                            'SyncError
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "SyncError")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).SyncError)

                            'SyncFileName
                            SyncBinaryFileLogWriter.Write(Chr(134) & Chr(134) & "SyncFileName")
                            SyncBinaryFileLogWriter.Write(ImportLoggersCollection.Values(I).SyncFileName)

                            SyncBinaryFileLogWriter.Write(Chr(135) & Chr(135) & Chr(135))
                        Next

                        ' Four Chr(135) mark the end of all records; closing the writer also
                        ' closes the FileStream, so the file is complete before it is zipped.
                        SyncBinaryFileLogWriter.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))
                        SyncBinaryFileLogWriter.Close()

                        Try
                            With frmZALVINIA.zipCompressor

                                .CompressionLevel = Evvotra.ZIP.COMPRESS_LEVEL.ZIP_BEST
                                ' The compressor is shared through frmZALVINIA. Closing it first ends
                                ' any archive it still holds before the new one is created.
                                .Close()
                                .Create(_SyncTempFilePath & _SyncLogNameCompressed)

                                ' The raw log is stored in the archive under its bare name,
                                ' without the temp folder path.
                                .AddFile(_SyncTempFilePath & _SyncLogName, _SyncLogName, AddressOf zipprogress, 0)

                                ' This Close finishes the archive, so its length on disk is final
                                ' before FileInfo reads it.
                                .Close()

                                Dim SyncFileLogZ As FileInfo = New FileInfo(_SyncTempFilePath & _SyncLogNameCompressed)

                                If SyncFileLogZ.Length >= 1024 Then
                                    _SyncExportLogSize = SyncFileLogZ.Length
                                Else
                                    _SyncExportLogSize = SyncFileLogZ.Length
                                End If

                                ' Copy overwrites a file of the same name in the export folder;
                                ' only after it succeeds are the temp zip and raw log deleted.
                                File.Copy(_SyncTempFilePath & _SyncLogNameCompressed, _SyncExportFilePath & _SyncLogNameCompressed, True)
                                File.Delete(_SyncTempFilePath & _SyncLogNameCompressed)


                                File.Delete(_SyncTempFilePath & _SyncLogName)


                                ' If this name is already listed, Add throws and the handler below
                                ' returns -1 even though the zip has already been copied.
                                ExportLogs.Add(_SyncLogNameCompressed, False)

                                Return 1
                            End With
                        Catch ex As Exception
                            ' Returns -1 without removing temp files, so the raw log or zip may
                            ' remain in the temp folder.
                            Return -1
                        End Try
                    Catch ex As Exception
                        ' Only failures in the write stage reach this handler; closing the stream
                        ' releases the temp file if writing stopped partway.
                        If SyncFileLogStream IsNot Nothing Then SyncFileLogStream.Close()
                        Return -1
                    End Try
                Else
                    Return -1
                End If
            Case "Mail"
                ' Mail sync writes no log and reports success.
                Return 1
        End Select
    End Function

End Class
