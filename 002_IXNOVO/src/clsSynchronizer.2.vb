Partial Public Class clsSynchronizer
    Implements IDisposable

#Region "Class Attributes"

#Region "Primitive types Properties"


#End Region

#Region "User Types Properties"

#End Region

#End Region

#Region "Functions and Subs"

    Public Function FixExportAsSent() As Integer
        Dim i As Integer

        For i = 0 To Me.ExportLoggersCollection.Count - 1
            ' Each loaded entry is saved through UpdateEditEntry(False). The result is always 1,
            ' whatever the entries did.
            Me.ExportLoggersCollection.ElementAt(i).Value.UpdateEditEntry(False)
        Next


        Return 1

    End Function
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
            ' Any failure to open, such as a missing, locked or corrupt file, is reported as False
            ' and not thrown.
            Return False
        End Try

    End Function
    Private Function LeftTrimString(ByVal StringToTrim As String, ByVal OmitLeftCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        ' Drops the first N characters, so ("ABCDEF", 2) gives "CDEF". A string shorter than N
        ' gives "Err".
        If OriginalStringLength > OmitLeftCharsNumber Then

            Return StringToTrim.Substring(OmitLeftCharsNumber, StringToTrim.Length - OmitLeftCharsNumber)

        ElseIf OriginalStringLength = OmitLeftCharsNumber Then
            Return ""

        ElseIf OriginalStringLength < OmitLeftCharsNumber Then

            Return "Err"


        End If


    End Function
    Private Function RightTrimString(ByVal StringToTrim As String, ByVal OmitRightCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        ' Drops the last N characters, so ("ABCDEF", 2) gives "ABCD". A string shorter than N
        ' gives "Err".
        If OriginalStringLength > OmitRightCharsNumber Then

            Return StringToTrim.Substring(0, StringToTrim.Length - OmitRightCharsNumber)

        ElseIf OriginalStringLength = OmitRightCharsNumber Then

            Return ""

        ElseIf OriginalStringLength < OmitRightCharsNumber Then

            Return "Err"

        End If

    End Function
    Private Function LeftRemainString(ByVal StringToTrim As String, ByVal RemainLeftCharsNumber As Integer) As String

        Dim OriginalStringLength As Integer

        OriginalStringLength = StringToTrim.Length

        ' Keeps the first N characters, so ("ABCDEF", 2) gives "AB". A string of N characters or
        ' fewer comes back whole.
        If OriginalStringLength > RemainLeftCharsNumber Then

            Return StringToTrim.Substring(0, RemainLeftCharsNumber)

        ElseIf OriginalStringLength <= RemainLeftCharsNumber Then

            Return StringToTrim

        End If

    End Function
    Public Function CheckFTPConnection() As Integer
        Dim Success As Boolean = True
        Dim FTPConnectionStatus As Boolean = False
        Dim clsFTPConnection As clsFTP
        Dim LocalSyncProgress As Integer

        ' The FTP address is the server followed by the first vessel path. ElementAt(0) throws if
        ' the vessel has no paths.
        clsFTPConnection = New clsFTP(frmZALVINIA.ZALVINIA.FTPServer & Vessel.VesselPaths.VesselPathCollection.ElementAt(0).Path, frmZALVINIA.ZALVINIA.FTPLogin, frmZALVINIA.ZALVINIA.FTPPassword, False)

        FTPConnectionStatus = clsFTPConnection.TestConnection("_test.txt")


        If FTPConnectionStatus = Success Then

            If FTPConnectionStatus = Success Then

                ' Only success changes _SyncProgress. A failure returns 0 and leaves the stored
                ' progress as it was.
                Me._SyncProgress = 1

                LocalSyncProgress = 1

            End If

        Else

            LocalSyncProgress = 0

        End If

        Return LocalSyncProgress


    End Function
    Public Sub FillExportLoggersCollectionWithArchive(ByVal ArchiveFilesList As ArrayList)
        Dim SQLTempCommandString As String
        Dim FirstStreak As Boolean = True

        ' The collection is emptied first, so it holds only the pending entries and the entries of
        ' the listed archive files.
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

                    ' The key is TimeStamp, TableName and ItemStamp joined as text, so the
                    ' SortedList orders entries by that string and not by date value. Add throws
                    ' on a repeated key, and here that ends the whole read and shows the message
                    ' box.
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
        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = ""
            SQLTempCommandString = "SELECT * FROM Export WHERE"


            '#############################################################################################################################
            Dim PartCommandString As String = ""

            If ArchiveFilesList.Count <> 0 Then

                PartCommandString &= " ("

                ' Each archive file gets its own numbered parameter. For two files this builds "
                ' (SyncFileName=@SyncFileName0 OR SyncFileName=@SyncFileName1)".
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
            ' The parameter names and order must match the placeholders built in the loop above.
            For I = 0 To ArchiveFilesList.Count - 1

                Command.Parameters.AddWithValue("@SyncFileName" & I.ToString, ArchiveFilesList(I).ToString)

            Next

            Try

                Dim ExportLogger As clsExportLogger
                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                Do While Reader.Read()

                    Try

                        ExportLogger = New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString)

                        ' An entry written under the other side's DBSystem is relabelled to this
                        ' side, and its file extension is swapped to match. On a ship the name
                        ' becomes .vuz, in the office .ouz. No update call is made on the entry in
                        ' this method.
                        If ExportLogger.DBSystem <> frmZALVINIA.ZALVINIA.DBSystem Then
                            ExportLogger.DBSystem = frmZALVINIA.ZALVINIA.DBSystem

                            Select Case ExportLogger.DBSystem

                                Case "Ship"
                                    ExportLogger.SyncFileName = ExportLogger.SyncFileName.Replace(".ouz", ".vuz")

                                Case "Office"
                                    ExportLogger.SyncFileName = ExportLogger.SyncFileName.Replace(".vuz", ".ouz")

                            End Select

                        End If

                        ' This Add sits inside its own Try, so a duplicate key or a failing entry
                        ' is skipped and the read carries on.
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
    Public Sub FillExportLoggersCollectionNewAndLast()

        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            ' Sorting descending as text makes the first row the greatest file name. That name is
            ' taken as the previous sync file.
            Dim CommandString As String = "SELECT SyncFileName FROM Export WHERE DBSystem=@DBSystem AND SyncFileName<>'' ORDER BY SyncFileName DESC"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)

            Try

                Connection.Open()

                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                If Reader.Read() Then
                    Me._PrevSyncFileName = Reader("SyncFileName").ToString()

                Else
                    ' With no named file on record, the previous name is reset to empty. If the
                    ' query fails, the earlier value is kept.
                    Me._PrevSyncFileName = ""

                End If

                Reader.Close()
                Connection.Close()


            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "procFillExportLoggersCollection", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

        ' Unlike the archive loader, this does not clear the collection first, so entries are
        ' added to whatever it already holds. A DBSystem other than "Ship" or "Office" loads
        ' nothing further.
        Select Case frmZALVINIA.ZALVINIA.DBSystem

            Case "Ship"
                If Me._ConnectionString <> "" Then

                    Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
                    ' On a ship, the entries already packed into the previous file are loaded
                    ' again together with the pending ones.
                    Dim CommandString As String = "SELECT * FROM Export WHERE DBSystem=@DBSystem AND ((Synchronized='N' AND SyncFileName='') OR (SyncFileName=@SyncFileName))"
                    Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
                    Command.Parameters.AddWithValue("@DBSystem", frmZALVINIA.ZALVINIA.DBSystem)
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
    Private Sub procClearErrorLoggersCollection(ByVal FileName As String)
        If Me._ConnectionString <> "" Then

            Dim Connection As New SqlClient.SqlConnection(Me._ConnectionString)
            Dim CommandString As String = "SELECT * FROM Export WHERE SyncFileName=@SyncFileName"
            Dim Command As New SqlClient.SqlCommand(CommandString, Connection)
            Command.Parameters.AddWithValue("@SyncFileName", FileName)

            Try

                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()

                ' The collection is emptied before reading, so afterwards it holds only the
                ' entries of this file.
                Me.ErrorLoggersCollection.Clear()

                If Reader.Read() Then

                    ' These keys omit TableName, unlike the export collection. Each entry found
                    ' has its file name cleared and is saved, so it no longer belongs to the
                    ' failed file.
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
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub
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

                ' One matching row is enough to treat the file as already loaded. A missing
                ' connection string or a query error gives False.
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
    Private Function funCheckNoGap(ByVal FileName As String) As Integer
        Dim FileNo As Integer = 0

        ' Characters 7 to 11 of the file name are read as the update number and converted
        ' implicitly to Integer, so "00042" in that position gives 42. A name under 12 characters
        ' or a non-numeric slice throws here.
        FileNo = FileName.Substring(7, 5)

        ' Returns 1 when the file is exactly the next expected update, 0 when it was already
        ' loaded or is older, and -1 when updates were skipped. For example, with LastUpdateLoaded
        ' = 41, file 42 gives 1, file 40 gives 0 and file 44 gives -1.
        If Me.Vessel.VesselStatus.LastUpdateLoaded + 1 = FileNo Then

            Return 1

        ElseIf Me.Vessel.VesselStatus.LastUpdateLoaded + 1 > FileNo Then

            Return 0

        ElseIf Me.Vessel.VesselStatus.LastUpdateLoaded + 1 < FileNo Then

            Return -1

        End If

    End Function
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

                    ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                    Do While Reader.Read()

                        ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString))

                    Loop
                    Reader.Close()
                    Connection.Close()


                    ' Every row in Export is deleted. A repeated ItemStamp throws during
                    ' collection, which returns False before any row is deleted.
                    For i = 0 To ExportLoggerCollection.Count - 1

                        ExportLoggerCollection.ElementAt(i).Value.UpdateDeleteEntry(False)

                    Next

                    Return True

                Else
                    Reader.Close()
                    Connection.Close()
                    ' An empty table still counts as success. With no connection string the
                    ' function returns the default, False.
                    Return True

                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End Try

        End If

    End Function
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

                    ' An entry is kept while its TimeStamp plus 30 days is on or after today's
                    ' midnight. One stamped 31 days ago is deleted. One stamped 30 days ago at
                    ' 09:00 is kept, because 09:00 today is later than midnight.
                    If TempExportLogger.TimeStamp.AddDays(30) >= Date.Today Then

                        'DO NOTHING                    

                    Else

                        ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), TempExportLogger)

                    End If

                    Do While Reader.Read()

                        TempExportLogger = New clsExportLogger(Reader("ItemStamp").ToString, Me._ConnectionString)

                        If TempExportLogger.TimeStamp.AddDays(30) < Date.Today Then
                            ExportLoggerCollection.Add(Reader("ItemStamp").ToString(), TempExportLogger)
                        End If

                    Loop

                    ' Deletes run only after the reader and connection are closed. The matching
                    ' rows are gathered first and removed afterwards.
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
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False

            End Try

        End If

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
