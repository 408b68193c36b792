' Gathers rows of the Export table into ExportLoggersCollection, writes them into a compressed
' binary synchronization file, and loads such files from the import folder back into the database
' through reflection on the row classes that each entry names. Every SQL step uses
' _ConnectionString and is skipped when it is empty, and the DBSystem value of
' frmZALVINIA.ZALVINIA ("Ship" or "Office") selects the queries and file extensions.
' GenerateExportFile and FixExportAsSent work on whatever a Fill method last put in
' ExportLoggersCollection. Compression and extraction share the single frmZALVINIA.zipCompressor
' object, which the code closes after each use. The order in which files are imported rests on the
' update number in the file name compared with Vessel.VesselStatus.LastUpdateLoaded.
Partial Public Class clsSynchronizer
    Implements IDisposable

#Region "Class Attributes"

#Region "Primitive types Properties"


#End Region

#Region "User Types Properties"

#End Region

#End Region

#Region "Functions and Subs"

    ''' <summary>
    ''' Calls UpdateEditEntry(False) on every entry currently in ExportLoggersCollection, walking it
    ''' by index. The result is 1 in all cases, including an empty collection.
    ''' </summary>
    Public Function FixExportAsSent() As Integer
        Dim i As Integer

        For i = 0 To Me.ExportLoggersCollection.Count - 1
            Me.ExportLoggersCollection.ElementAt(i).Value.UpdateEditEntry(False)
        Next


        Return 1

    End Function
    ''' <summary>
    ''' Reports only whether the archive library can open the file: True when Open returns, False
    ''' when it throws. No entry is extracted or checked.
    ''' </summary>
    Public Function TestCompressedFile(ByVal FilePathName As String) As Boolean

        ' This uses the archive instance shared through frmZALVINIA. It is closed on both paths so that
        ' the shared instance is not left holding the file.
        Dim zpZIP As Evvotra.ZIP.ZipArchive = frmZALVINIA.zipCompressor
        Try

            zpZIP.Open(FilePathName)
            zpZIP.Close()

            Return True

        Catch ex As Exception
            zpZIP.Close()
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Drops the first OmitLeftCharsNumber characters, so ("ABCDE", 2) gives "CDE". A string
    ''' exactly that long gives "", and a shorter one gives the literal text "Err" instead of
    ''' throwing.
    ''' </summary>
    Private Function LeftTrimString(ByVal StringToTrim As String, ByVal OmitLeftCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        If OriginalStringLength > OmitLeftCharsNumber Then

            Return StringToTrim.Substring(OmitLeftCharsNumber, StringToTrim.Length - OmitLeftCharsNumber)

        ElseIf OriginalStringLength = OmitLeftCharsNumber Then
            Return ""

        ElseIf OriginalStringLength < OmitLeftCharsNumber Then

            Return "Err"


        End If


    End Function
    ''' <summary>
    ''' Drops the last OmitRightCharsNumber characters: ("ABCDE", 2) takes Substring(0, 3) and gives
    ''' "ABC". Equal length gives "", and a shorter string gives "Err".
    ''' </summary>
    Private Function RightTrimString(ByVal StringToTrim As String, ByVal OmitRightCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        If OriginalStringLength > OmitRightCharsNumber Then

            Return StringToTrim.Substring(0, StringToTrim.Length - OmitRightCharsNumber)

        ElseIf OriginalStringLength = OmitRightCharsNumber Then

            Return ""

        ElseIf OriginalStringLength < OmitRightCharsNumber Then

            Return "Err"

        End If

    End Function
    ''' <summary>
    ''' Keeps at most RemainLeftCharsNumber leading characters, so ("ABCDE", 3) gives "ABC". A
    ''' string that is not longer than the count is returned unchanged.
    ''' </summary>
    Private Function LeftRemainString(ByVal StringToTrim As String, ByVal RemainLeftCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        If OriginalStringLength > RemainLeftCharsNumber Then

            Return StringToTrim.Substring(0, RemainLeftCharsNumber)

        ElseIf OriginalStringLength <= RemainLeftCharsNumber Then

            Return StringToTrim

        End If

    End Function
    ''' <summary>
    ''' Returns 1 and sets _SyncProgress to 1 when the FTP test succeeds. Otherwise it returns 0 and
    ''' leaves _SyncProgress as it was.
    ''' </summary>
    Public Function CheckFTPConnection() As Integer
        Dim Success As Boolean = True
        Dim FTPConnectionStatus As Boolean = False
        Dim clsFTPConnection As clsFTP
        Dim LocalSyncProgress As Integer

        ' The FTP address is the server joined with the first vessel path, so VesselPathCollection
        ' must hold at least one entry or ElementAt(0) throws.
        clsFTPConnection = New clsFTP(frmZALVINIA.ZALVINIA.FTPServer & Vessel.VesselPaths.VesselPathCollection.ElementAt(0).Path, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword, False)

        FTPConnectionStatus = clsFTPConnection.TestConnection("_test.txt")


        If FTPConnectionStatus = Success Then

            If FTPConnectionStatus = Success Then

                Me._SyncProgress = 1

                LocalSyncProgress = 1

            End If

        Else

            LocalSyncProgress = 0

        End If

        Return LocalSyncProgress


    End Function
    ''' <summary>
    ''' Runs in two phases. It first reloads the unsent entries of this DBSystem, meaning rows with
    ''' Synchronized='N' and no file name. Then, when ArchiveFilesList has names, it adds the
    ''' entries already packed into any of those files. Keys are TimeStamp, TableName and ItemStamp
    ''' joined together.
    ''' </summary>
    Public Sub FillExportLoggersCollectionWithArchive(ByVal ArchiveFilesList As ArrayList)
        Dim SQLTempCommandString As String
        Dim FirstStreak As Boolean = True

        ' Clearing happens before the connection-string test, so an empty connection string leaves
        ' the collection empty.
        Me.ExportLoggersCollection.Clear()
        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export WHERE DBSystem=@DBSystem AND Synchronized='N' AND SyncFileName=''"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)

            Try

                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                Do While Reader.Read()

                    ' This loop has no inner Try, so a duplicate key makes Add throw to the outer
                    ' handler. Reading then stops after the message box, and the entries already
                    ' added stay.
                    Me.ExportLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("TableName").ToString() & Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                Loop

                Me.ExportLoggersCollection.Reverse()
                Me.ExportLoggersCollection.Reverse()

                Reader.Close()
                Connection.Close()

            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

        '#########################################################################################
        If Me._ConnectionString <> "" AndAlso ArchiveFilesList.Count <> 0 Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = ""
            ' For two archive names the finished text is "SELECT * FROM Export WHERE
            ' (SyncFileName=@SyncFileName0 OR SyncFileName=@SyncFileName1)", with one numbered
            ' placeholder per list item.
            SQLTempCommandString = "SELECT * FROM Export WHERE"


            '#############################################################################################################################
            Dim PartCommandString As String = ""

            If ArchiveFilesList.Count <> 0 Then

                PartCommandString &= " ("

                For I = 0 To ArchiveFilesList.Count - 1

                    If FirstStreak = True Then
                        PartCommandString &= "SyncFileName=@SyncFileName" & I.ToString
                        FirstStreak = False

                    ElseIf FirstStreak = False Then
                        PartCommandString &= " OR SyncFileName=@SyncFileName" & I.ToString

                    End If

                Next

                PartCommandString &= ")"

            End If

            '#############################################################################################################################
            CommandString &= SQLTempCommandString & PartCommandString

            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)
            For I = 0 To ArchiveFilesList.Count - 1

                ' Binds each archive name to the placeholder with the same index as the one built
                ' in the loop above.
                Command.Parameters.AddWithValue("@SyncFileName" & I.ToString, ArchiveFilesList(I).ToString)

            Next

            Try

                Dim ExportLogger As clsExportLogger
                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                Do While Reader.Read()

                    ' A row whose logger cannot be built, or whose key is already present, is
                    ' skipped silently so the rest of the archive entries still load.
                    Try

                        ExportLogger = New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString)

                        ' The archive query does not filter on DBSystem, so entries from the other
                        ' side are relabelled as this side's. Their file name swaps ".ouz" for
                        ' ".vuz" on a ship, or ".vuz" for ".ouz" at the office. The change is made
                        ' only on the object here and is not saved.
                        If ExportLogger.DBSystem <> frmZALVINIA.ZALVINIA.DBSystem Then
                            ExportLogger.DBSystem = frmZALVINIA.ZALVINIA.DBSystem

                            Select Case ExportLogger.DBSystem

                                Case "Ship"
                                    ExportLogger.SyncFileName = ExportLogger.SyncFileName.Replace(".ouz", ".vuz")

                                Case "Office"
                                    ExportLogger.SyncFileName = ExportLogger.SyncFileName.Replace(".vuz", ".ouz")

                            End Select

                        End If

                        Me.ExportLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("TableName").ToString() & Reader("ItemStamp").ToString(), ExportLogger)

                    Catch ex As Exception

                    End Try

                Loop

                Me.ExportLoggersCollection.Reverse()
                Me.ExportLoggersCollection.Reverse()

                Reader.Close()
                Connection.Close()

            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub
    ''' <summary>
    ''' First finds the newest file name of this DBSystem and stores it in _PrevSyncFileName. It
    ''' then adds to ExportLoggersCollection without clearing it first. A ship adds unsent entries
    ''' plus the entries of that newest file, so they are packed again. The office adds only unsent
    ''' entries. Any other DBSystem adds nothing.
    ''' </summary>
    Public Sub FillExportLoggersCollectionNewAndLast()

        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            ' Only the first row is read, so "newest" means the largest name in string order. That
            ' matches numeric order when names share the prefix and the number has a fixed width,
            ' for example "-00010" sorting after "-00009".
            Dim CommandString As String = "SELECT SyncFileName FROM Export WHERE DBSystem=@DBSystem AND SyncFileName<>'' ORDER BY SyncFileName DESC"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)

            Try

                Connection.Open()

                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                If Reader.Read() Then
                    Me._PrevSyncFileName = Reader("SyncFileName").ToString()

                Else
                    Me._PrevSyncFileName = ""

                End If

                Reader.Close()
                Connection.Close()


            Catch ex As Exception
                ' If this lookup fails, _PrevSyncFileName keeps whatever value it held before this
                ' call.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procFillExportLoggersCollection", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

        Select Case frmZALVINIA.ZALVINIA.DBSystem

            Case "Ship"
                If Me._ConnectionString <> "" Then

                    Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
                    Dim CommandString As String = "SELECT * FROM Export WHERE DBSystem=@DBSystem AND ((Synchronized='N' AND SyncFileName='') OR (SyncFileName=@SyncFileName))"
                    Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
                    Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)
                    ' When no file has been generated yet, _PrevSyncFileName is "". The second
                    ' clause then matches every row with an empty SyncFileName, whatever its
                    ' Synchronized value.
                    Command.Parameters.AddWithValue("@SyncFileName", Me._PrevSyncFileName)

                    Try

                        Connection.Open()

                        Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                        Do While Reader.Read()

                            Try
                                Me.ExportLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("TableName").ToString() & Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                            Catch ex As Exception

                            End Try

                        Loop

                        Me.ExportLoggersCollection.Reverse()
                        Me.ExportLoggersCollection.Reverse()

                        Reader.Close()
                        Connection.Close()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try

                End If
            Case "Office"
                If Me._ConnectionString <> "" Then

                    Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
                    Dim CommandString As String = "SELECT * FROM Export WHERE DBSystem=@DBSystem AND Synchronized='N' AND SyncFileName=''"
                    Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
                    Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)

                    Try

                        Connection.Open()
                        Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                        Do While Reader.Read()

                            Try

                                Me.ExportLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("TableName").ToString() & Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))


                            Catch ex As Exception

                            End Try

                        Loop

                        Me.ExportLoggersCollection.Reverse()
                        Me.ExportLoggersCollection.Reverse()

                        Reader.Close()
                        Connection.Close()

                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try

                End If

        End Select

    End Sub
    ''' <summary>
    ''' Detaches every Export row that names FileName: each one gets an empty SyncFileName, is saved
    ''' with UpdateEditEntry(False) and is kept in ErrorLoggersCollection. Keys there are TimeStamp
    ''' joined with ItemStamp, without TableName.
    ''' </summary>
    Private Sub procClearErrorLoggersCollection(ByVal FileName As String)
        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export WHERE SyncFileName=@SyncFileName"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@SyncFileName", FileName)

            Try

                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                ' The collection is cleared only after the query has run, so a failed connection
                ' leaves the earlier contents in place.
                Me.ErrorLoggersCollection.Clear()

                If Reader.Read() Then

                    ' The first row is handled before the loop exactly as the loop handles the
                    ' rest. A repeated TimeStamp and ItemStamp pair makes Add throw and ends
                    ' processing in the handler.
                    Me.ErrorLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))
                    Me.ErrorLoggersCollection(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString).SyncFileName = ""
                    Me.ErrorLoggersCollection(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString).UpdateEditEntry(False)

                    Do While Reader.Read()

                        Me.ErrorLoggersCollection.Add(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))
                        Me.ErrorLoggersCollection(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString).SyncFileName = ""
                        Me.ErrorLoggersCollection(Reader("TimeStamp").ToString() & Reader("ItemStamp").ToString).UpdateEditEntry(False)

                    Loop

                End If

                Reader.Close()
                Connection.Close()

            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub
    ''' <summary>
    ''' True when at least one Export row carries this SyncFileName. LoadImportFiles stores the file
    ''' name on every entry it imports, so a True result means the file was already loaded. An empty
    ''' connection string, no rows or a failed query all give False.
    ''' </summary>
    Private Function funCheckFileLoaded(ByVal FileName As String) As Boolean
        Dim Success As Boolean = True
        Dim FileLoadedStatus As Boolean = False

        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export WHERE SyncFileName=@SyncFileName"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@SyncFileName", FileName)

            Try

                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                If Reader.Read() Then

                    FileLoadedStatus = True

                End If

                Reader.Close()
                Connection.Close()

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

        If FileLoadedStatus = Success Then

            Return True


        Else

            Return False

        End If


    End Function
    ''' <summary>
    ''' Compares the update number in the file name with the next expected one. It returns 1 for
    ''' exactly the next number, 0 for a number already passed and -1 when numbers are skipped. With
    ''' LastUpdateLoaded at 41, "00042" gives 1, "00040" gives 0 and "00044" gives -1.
    ''' </summary>
    Private Function funCheckNoGap(ByVal FileName As String) As Integer
        Dim FileNo As Integer = 0

        ' Reads the five characters from index 7, where the number sits when the prefix before "-"
        ' has six characters, as in "ABCDEF-00042.vuz". Visual Basic converts the text to Integer
        ' and throws if it holds non-digits.
        FileNo = FileName.Substring(7, 5)

        If Me.Vessel.VesselStatus.LastUpdateLoaded + 1 = FileNo Then

            Return 1

        ElseIf Me.Vessel.VesselStatus.LastUpdateLoaded + 1 > FileNo Then

            Return 0

        ElseIf Me.Vessel.VesselStatus.LastUpdateLoaded + 1 < FileNo Then

            Return -1

        End If

    End Function
    ''' <summary>
    ''' Deletes every Export entry through UpdateDeleteEntry(False). All entries are collected
    ''' first, and the deletes run only after the reader and connection are closed. An empty
    ''' connection string returns False.
    ''' </summary>
    Public Function ClearExportData() As Boolean
        Dim ExportLoggerCollection As New SortedList(Of String, clsExportLogger)

        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)

            Try

                Connection.Open()

                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                If Reader.Read() Then

                    ' Entries are keyed by ItemStamp alone, so a repeated stamp throws here. The
                    ' handler then returns False before any entry is deleted.
                    ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                    Do While Reader.Read()

                        ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                    Loop
                    Reader.Close()
                    Connection.Close()


                    For i = 0 To ExportLoggerCollection.Count - 1

                        ExportLoggerCollection.ElementAt(i).Value.UpdateDeleteEntry(False)

                    Next

                    Return True

                Else
                    Reader.Close()
                    Connection.Close()
                    Return True

                End If

            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End Try

        End If

    End Function
    ''' <summary>
    ''' Deletes only entries that are synchronized, have a file name and are older than 30 days. An
    ''' empty connection string returns False.
    ''' </summary>
    Public Function ClearExportDataSynchronized() As Boolean
        Dim ExportLoggerCollection As New SortedList(Of String, clsExportLogger)

        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export WHERE Synchronized='Y' AND SyncFileName<>''"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)

            Try

                Dim TempExportLogger As clsExportLogger
                Connection.Open()

                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                If Reader.Read() Then

                    TempExportLogger = New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString)

                    ' Keeps the entry when TimeStamp plus 30 days is today or later. An entry
                    ' stamped 31 days ago reaches yesterday and is deleted. One stamped 30 days
                    ' ago at any hour reaches today at that hour, which is not before midnight
                    ' today, so it is kept.
                    If TempExportLogger.TimeStamp.AddDays(30) >= Date.Today Then

                        'DO NOTHING                    

                    Else

                        ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), TempExportLogger)

                    End If

                    Do While Reader.Read()

                        TempExportLogger = New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString)

                        ' Applies the same cutoff as the first row, written the other way round.
                        If TempExportLogger.TimeStamp.AddDays(30) < Date.Today Then
                            ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), TempExportLogger)
                        End If

                    Loop

                    Reader.Close()
                    Connection.Close()

                    For i = 0 To ExportLoggerCollection.Count - 1

                        ExportLoggerCollection.ElementAt(i).Value.UpdateDeleteEntry(False)

                    Next

                    Return True

                Else

                    Reader.Close()
                    Connection.Close()
                    Return True

                End If

            Catch ex As Exception
                Connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End Try

        End If

    End Function

#End Region

#Region "Export and import files"
    ''' <summary>
    ''' Packs every entry of ExportLoggersCollection into the next synchronization file, named like the
    ''' files GenerateExportLog and funCheckNoGap read: vessel prefix, "-", the 5-digit update number
    ''' and ".vu" from a ship or ".ou" from the office. Each record holds the entry's own fields and
    ''' the fields of the row it names, read through the _clsEx class of its TableName. The file is
    ''' compressed (".vuz"/".ouz"), copied to the export folder and each entry is marked with its
    ''' name. Returns 1 when generated, 0 with nothing to export and -1 on failure.
    ''' </summary>
    Public Function GenerateExportFile() As Int32
        ' Returns before any name or file is made, so _SyncFileName keeps its previous value when
        ' there is nothing to export.
        If ExportLoggersCollection.Count = 0 Then Return 0
        Dim Extension As String
        Select Case frmZALVINIA.ZALVINIA.DBSystem
            Case "Ship" : Extension = ".vu"
            Case "Office" : Extension = ".ou"
            Case Else : Return -1
        End Select
        ' The number is LastUpdateGenerated + 1, and this method does not advance that counter.
        ' Calling it again before the counter changes builds the same name and overwrites the
        ' earlier file, through FileMode.Create and File.Copy with overwrite set.
        _SyncFileName = Vessel.VesselPrefix & "-" & NumExtender((Vessel.VesselStatus.LastUpdateGenerated + 1).ToString, 5) & Extension
        _SyncFileNameCompressed = _SyncFileName & "z"
        Try
            ' BinaryWriter stores each Write(String) as a length-prefixed string. funReadSyncFile
            ' reads the same sequence back: two header strings, then each entry as marked
            ' name/value pairs, with three 135 characters closing each entry and four closing the
            ' file.
            Using SyncBinaryFileWriter As New IO.BinaryWriter(New IO.FileStream(_SyncTempFilePath & _SyncFileName, IO.FileMode.Create))
                SyncBinaryFileWriter.Write(Date.Now.ToString)
                SyncBinaryFileWriter.Write(Vessel.VesselPrefix)
                For Each ExportLogger As clsExportLogger In ExportLoggersCollection.Values
                    ' The table and operation markers are each two characters long, which is what
                    ' the reader strips with Substring(2).
                    SyncBinaryFileWriter.Write(Chr(135) & Chr(135) & ExportLogger.TableName)
                    SyncBinaryFileWriter.Write(Chr(135) & Chr(134) & ExportLogger.Operation)
                    For Each LoggerField As String In New String() {"ItemStamp", "TimeStamp", "TableItemStamp", "SupportData", "DBSystem"}
                        SyncBinaryFileWriter.Write(Chr(134) & Chr(135) & LoggerField)
                        ' Each logger field is read late-bound by name. funSyncText writes dates
                        ' in round-trip form and other values in invariant culture, so the
                        ' receiving side parses them the same way whatever its local culture.
                        SyncBinaryFileWriter.Write(funSyncText(CallByName(ExportLogger, LoggerField, CallType.Get)))
                    Next
                    ' The row is loaded through the entry's TableItemStamp. When TableName names
                    ' no class, the record carries only the logger fields.
                    Dim Row As Object = funNewSyncRow(ExportLogger.TableName, ExportLogger.ItemStamp, ExportLogger.TableItemStamp)
                    If Row IsNot Nothing Then
                        For Each RowProperty As Reflection.PropertyInfo In funSyncProperties(Row.GetType)
                            SyncBinaryFileWriter.Write(Chr(134) & Chr(134) & RowProperty.Name)
                            SyncBinaryFileWriter.Write(funSyncText(RowProperty.GetValue(Row, Nothing)))
                        Next
                    End If
                    SyncBinaryFileWriter.Write(Chr(135) & Chr(135) & Chr(135))
                Next
                SyncBinaryFileWriter.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))
            End Using
            ' Closing first releases any file an earlier use left open before Create starts the
            ' new archive. The entry keeps the uncompressed name, which funReadSyncFile recovers
            ' by dropping the trailing "z".
            With frmZALVINIA.zipCompressor
                .CompressionLevel = Evvotra.ZIP.COMPRESS_LEVEL.ZIP_BEST
                .Close()
                .Create(_SyncTempFilePath & _SyncFileNameCompressed)
                .AddFile(_SyncTempFilePath & _SyncFileName, _SyncFileName, AddressOf zipprogress, 0)
                .Close()
            End With
            ' The size is taken from the temporary archive before it is copied and deleted.
            _SyncExportFileSize = New IO.FileInfo(_SyncTempFilePath & _SyncFileNameCompressed).Length
            IO.File.Copy(_SyncTempFilePath & _SyncFileNameCompressed, _SyncExportFilePath & _SyncFileNameCompressed, True)
            IO.File.Delete(_SyncTempFilePath & _SyncFileNameCompressed)
            IO.File.Delete(_SyncTempFilePath & _SyncFileName)
            ' Stamping each entry with the compressed name takes it out of the SyncFileName=''
            ' queries used by the Fill methods. It also makes this file the newest name that
            ' FillExportLoggersCollectionNewAndLast finds next time.
            For Each ExportLogger As clsExportLogger In ExportLoggersCollection.Values
                ExportLogger.SyncFileName = _SyncFileNameCompressed
                ExportLogger.UpdateEditEntry(False)
            Next
            ' Guarded because a repeated call with the same name would otherwise throw on the
            ' duplicate key.
            If Not ExportFiles.ContainsKey(_SyncFileNameCompressed) Then ExportFiles.Add(_SyncFileNameCompressed, _SyncExportFilePath)
            Return 1
        Catch ex As Exception
            ' Any failure, including one before the entries are stamped, closes the shared archive
            ' and returns -1. The entries then stay unsent.
            frmZALVINIA.zipCompressor.Close()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Loads the files of ImportFiles, in name order, from the import folder: each record's entry is
    ''' stored in the Export table and its row is written through the _clsEx class of its TableName
    ''' (UpdateNew, UpdateEdit, UpdateDelete or UpdateUnDelete for the operations N, E, D and U), and
    ''' the entry goes to ImportLoggersCollection for the log sent back. Files already loaded are
    ''' skipped. The logs of ImportLogs mark the entries they list as synchronized. Returns the
    ''' number of files loaded, or -1 when an update number is missing before a file.
    ''' </summary>
    Public Function LoadImportFiles() As Int32
        Dim FilesLoaded As Int32 = 0
        ' Logs are handled first. For every record that carries an ItemStamp under the row-field
        ' marker (134, 134), the local entry with that stamp is set to Synchronized "Y" and saved.
        For Each ImportLog As String In ImportLogs.Keys
            For Each SyncRecord As Dictionary(Of String, String) In funReadSyncFile(ImportLog)
                If SyncRecord.ContainsKey(Chr(134) & Chr(134) & "ItemStamp") Then
                    Dim SentLogger As New clsExportLogger(SyncRecord(Chr(134) & Chr(134) & "ItemStamp"), _ConnectionString)
                    SentLogger.Synchronized = "Y"
                    SentLogger.UpdateEditEntry(True)
                End If
            Next
        Next
        For Each ImportFile As String In ImportFiles.Keys
            ' -1 stops the whole load at once and is returned in place of the count, while files
            ' loaded before it stay committed. 0 skips a file whose number was already passed.
            Select Case funCheckNoGap(ImportFile)
                Case -1
                    Return -1
                Case 0
                    Continue For
            End Select
            ' A file whose name already appears on Export rows is skipped even when its number
            ' fits.
            If funCheckFileLoaded(ImportFile) Then Continue For
            For Each SyncRecord As Dictionary(Of String, String) In funReadSyncFile(ImportFile)
                Dim ImportLogger As New clsExportLogger(SyncRecord("#Table"), "", SyncRecord("#Operation"), "", _ConnectionString)
                For Each LoggerField As String In New String() {"ItemStamp", "TimeStamp", "TableItemStamp", "SupportData", "DBSystem"}
                    ' Logger fields travel under the (134, 135) marker. TimeStamp is parsed as
                    ' Date and the others as String, and a field missing from the record keeps the
                    ' constructor's value.
                    If SyncRecord.ContainsKey(Chr(134) & Chr(135) & LoggerField) Then CallByName(ImportLogger, LoggerField, CallType.Let, funSyncValue(If(LoggerField = "TimeStamp", GetType(Date), GetType(String)), SyncRecord(Chr(134) & Chr(135) & LoggerField)))
                Next
                ' Storing the file name on the entry is what lets funCheckFileLoaded skip this
                ' file on a later run.
                ImportLogger.SyncFileName = ImportFile
                ImportLogger.UpdateNewEntry(True)
                ' Passing an empty TableItemStamp makes funNewSyncRow choose the constructor
                ' without an ItemStamp parameter, giving a fresh row object.
                Dim Row As Object = funNewSyncRow(ImportLogger.TableName, ImportLogger.ItemStamp, "")
                If Row Is Nothing Then
                    ' With no class for TableName the row is not written. The saved entry is
                    ' marked "Err" with code "-5" instead.
                    ImportLogger.Synchronized = "Err"
                    ImportLogger.SyncError = "-5"
                    ImportLogger.UpdateEditEntry(False)
                Else
                    For Each RowProperty As Reflection.PropertyInfo In funSyncProperties(Row.GetType)
                        ' Only properties present in the record are set, each converted to its own
                        ' property type, so other properties keep the fresh row's values.
                        If SyncRecord.ContainsKey(Chr(134) & Chr(134) & RowProperty.Name) Then RowProperty.SetValue(Row, funSyncValue(RowProperty.PropertyType, SyncRecord(Chr(134) & Chr(134) & RowProperty.Name)), Nothing)
                    Next
                    ' Any operation letter other than N, E, D or U writes nothing to the row, but
                    ' the entry itself is still stored.
                    Select Case ImportLogger.Operation
                        Case "N" : CallByName(Row, "UpdateNew", CallType.Method, ImportFile)
                        Case "E" : CallByName(Row, "UpdateEdit", CallType.Method, ImportFile)
                        Case "D" : CallByName(Row, "UpdateDelete", CallType.Method, ImportFile)
                        Case "U" : CallByName(Row, "UpdateUnDelete", CallType.Method, ImportFile)
                    End Select
                End If
                ' The entry is built again from its ItemStamp with the same constructor the Fill
                ' methods use for stored rows. Indexer assignment replaces an entry with an equal
                ' key instead of throwing.
                Dim LoadedLogger As New clsExportLogger(ImportLogger.ItemStamp, _ConnectionString)
                ImportLoggersCollection(LoadedLogger.TimeStamp.ToString & LoadedLogger.TableName & LoadedLogger.ItemStamp) = LoadedLogger
            Next
            ' Refresh runs before the edit so the status write starts from current values. Setting
            ' LastUpdateLoaded to this file's number lets funCheckNoGap accept the next one in the
            ' same call, so with 41 loaded, files 42, 43 and 44 all load in turn.
            Vessel.VesselStatus.Refresh()
            Vessel.VesselStatus.LastUpdateLoaded = CInt(ImportFile.Substring(7, 5))
            Vessel.VesselStatus.LastUpdateLoadedDate = Date.Today
            Vessel.VesselStatus.UpdateEdit()
            FilesLoaded += 1
        Next
        Return FilesLoaded
    End Function

    ''' <summary>
    ''' The records of a compressed synchronization file or log in the import folder, written as
    ''' GenerateExportFile and GenerateExportLog write them: "#Table" and "#Operation", then each field
    ''' under its marked name.
    ''' </summary>
    Private Function funReadSyncFile(ByVal FileNameCompressed As String) As List(Of Dictionary(Of String, String))
        Dim SyncRecords As New List(Of Dictionary(Of String, String))
        ' Drops the trailing "z" to get the inner entry name, so "ABCDEF-00042.vuz" becomes
        ' "ABCDEF-00042.vu".
        Dim FileName As String = FileNameCompressed.Substring(0, FileNameCompressed.Length - 1)
        With frmZALVINIA.zipCompressor
            .Close()
            .Open(_SyncImportFilePath & FileNameCompressed)
            ' Math.Max turns any negative index from FindFile into 0, the archive's first entry.
            .ExtractFile(Math.Max(.FindFile(FileName), 0), _SyncTempFilePath, FileName, AddressOf zipprogress, 0)
            .Close()
        End With
        Using SyncBinaryFileReader As New IO.BinaryReader(New IO.FileStream(_SyncTempFilePath & FileName, IO.FileMode.Open))
            ' The generation time and vessel prefix written as the header are read and discarded.
            SyncBinaryFileReader.ReadString()
            SyncBinaryFileReader.ReadString()
            Dim Marker As String = SyncBinaryFileReader.ReadString()
            ' Each pass starts on a table marker, and the loop ends at the four-character
            ' end-of-file marker. Substring(2) strips the two marker characters from the table
            ' name and operation.
            Do While Marker <> Chr(135) & Chr(135) & Chr(135) & Chr(135)
                Dim SyncRecord As New Dictionary(Of String, String)
                SyncRecord("#Table") = Marker.Substring(2)
                SyncRecord("#Operation") = SyncBinaryFileReader.ReadString().Substring(2)
                Marker = SyncBinaryFileReader.ReadString()
                ' Field names keep their marker characters as dictionary keys. That is why
                ' LoadImportFiles looks them up with the marker added, and why logger fields and
                ' row fields with the same name do not collide.
                Do While Marker <> Chr(135) & Chr(135) & Chr(135)
                    SyncRecord(Marker) = SyncBinaryFileReader.ReadString()
                    Marker = SyncBinaryFileReader.ReadString()
                Loop
                SyncRecords.Add(SyncRecord)
                Marker = SyncBinaryFileReader.ReadString()
            Loop
        End Using
        IO.File.Delete(_SyncTempFilePath & FileName)
        Return SyncRecords
    End Function

    ''' <summary>
    ''' An instance of the _clsEx class named TableName: loaded by TableItemStamp when one is given,
    ''' else a new row. Its constructor arguments are matched by name (export entry stamp, item stamp,
    ''' vessel and vessels connection strings). Nothing when no such class exists.
    ''' </summary>
    Private Function funNewSyncRow(ByVal TableName As String, ByVal ExportLoggerItemStamp As String, ByVal TableItemStamp As String) As Object
        ' TableName must match a class name exactly within the namespace of clsSynchronizer in
        ' this assembly. Otherwise the result is Nothing.
        Dim RowType As Type = GetType(clsSynchronizer).Assembly.GetType(GetType(clsSynchronizer).Namespace & "." & TableName)
        If RowType Is Nothing Then Return Nothing
        For Each RowConstructor As Reflection.ConstructorInfo In RowType.GetConstructors()
            Dim Parameters() As Reflection.ParameterInfo = RowConstructor.GetParameters()
            ' Considers only constructors with at least one parameter, all of type String.
            If Parameters.Length = 0 OrElse Parameters.Any(Function(x) x.ParameterType IsNot GetType(String)) Then Continue For
            ' A non-empty TableItemStamp needs a constructor with an ItemStamp parameter, and an
            ' empty one needs a constructor without it. In both cases the first parameter must be
            ' named ExportLoggerItemStamp.
            If Parameters.Any(Function(x) x.Name = "ItemStamp") <> (TableItemStamp <> "") OrElse Parameters(0).Name <> "ExportLoggerItemStamp" Then Continue For
            Dim Arguments(Parameters.Length - 1) As Object
            For i As Integer = 0 To Parameters.Length - 1
                ' Select Case True takes the first matching rule. Any parameter whose name
                ' contains "Vessels" gets _VesselsConnectionString, and every other name gets
                ' _ConnectionString.
                Select Case True
                    Case Parameters(i).Name = "ExportLoggerItemStamp" : Arguments(i) = ExportLoggerItemStamp
                    Case Parameters(i).Name = "ItemStamp" : Arguments(i) = TableItemStamp
                    Case Parameters(i).Name.Contains("Vessels") : Arguments(i) = _VesselsConnectionString
                    Case Else : Arguments(i) = _ConnectionString
                End Select
            Next
            ' The first constructor that passes the checks, in GetConstructors order, is the one
            ' used.
            Return RowConstructor.Invoke(Arguments)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The row fields carried in a synchronization file: public read-write properties of simple
    ''' type, other than the export entry stamp and the connection strings.
    ''' </summary>
    Private Function funSyncProperties(ByVal RowType As Type) As IEnumerable(Of Reflection.PropertyInfo)
        ' Writer and reader both use this filter, so property names line up on both sides.
        ' Type.IsPrimitive is false for Decimal, so Decimal properties are not carried, while
        ' Integer, Boolean and Double are.
        Return RowType.GetProperties().Where(Function(x) x.CanRead AndAlso x.CanWrite AndAlso x.GetIndexParameters().Length = 0 AndAlso (x.PropertyType.IsPrimitive OrElse x.PropertyType Is GetType(String) OrElse x.PropertyType Is GetType(Date)) AndAlso x.Name <> "ExportLoggerItemStamp" AndAlso Not x.Name.Contains("ConnectionString"))
    End Function

    ''' <summary>
    ''' Dates use the "o" round-trip format. Everything else uses invariant culture, so 1.5 is
    ''' written as "1.5" on any machine, and Nothing becomes "".
    ''' </summary>
    Private Function funSyncText(ByVal Value As Object) As String
        If TypeOf Value Is Date Then Return CDate(Value).ToString("o")
        Return Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function funSyncValue(ByVal ValueType As Type, ByVal Text As String) As Object
        ' RoundtripKind keeps the Kind recorded in "o" text. Every other type goes through
        ' Convert.ChangeType with invariant culture, which returns the text itself for String.
        If ValueType Is GetType(Date) Then Return Date.Parse(Text, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind)
        Return Convert.ChangeType(Text, ValueType, Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "IDisposable Support"

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
