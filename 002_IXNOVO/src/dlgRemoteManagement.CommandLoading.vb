' Loads a remote command packed in a zip archive, records it for its vessel and carries it out;
' the same class also holds two SQL Server backup helpers that two of those commands call.
' procLoadConfiguration opens the archive through the shared frmZALVINIA.zipCompressor. It
' extracts .vrc and .zip entries to the desktop folder once funIsInsideFolder confirms they stay
' inside it. It then reads the .vrc as a GZip stream holding a vessel prefix followed by the
' command fields. A command whose ItemStamp is new is inserted and then dispatched by its name,
' and most branches store Executed or Err in CommandStation through UpdateEdit. funExportDatabase
' backs up the vessel database and zips the backup, while funBackUpDatabase leaves the .bak file
' as written.
Imports DevExpress.XtraEditors

Partial Public Class dlgRemoteManagement
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' nPathFileNameZipped is the full archive path. Each failure step leaves a nonzero
    ''' ErrorReading and later jumps to FinishProcedure, so the command dispatch at the end runs
    ''' only when ErrorReading is still 0 after every entry was handled.
    ''' </summary>
    Private Sub procLoadConfiguration(ByVal nPathFileNameZipped As String)
        Dim Synchronizer As clsSynchronizer
        ' Vessel, VesselCommand and VesselPaths are assigned only inside the matching-vessel
        ' branch of the .vrc reader. The dispatch uses them, and every path that skips that branch
        ' leaves either a nonzero code or an empty RmtCmdName, which matches no case.
        Dim VesselCommand As clsRCRemoteCommand
        Dim Vessel As clsVessel

        Dim NewCommandNumber As Integer
        Dim VesselPaths As clsVesselPathCollection


        Dim ErrorReading As Integer = 0    'is 0 when all information readed from input vrc file; error otherwise
        Dim FullPathFnZp As String = nPathFileNameZipped
        ' VrcFp is the desktop path of the extracted .vrc file that the binary reader opens.
        Dim VrcFp As String = ""
        ' ZipFp stays empty unless the archive holds an accepted .zip entry; the Update help
        ' branch is its only reader.
        Dim ZipFp As String = ""
        ' VslFp receives the path at index 1 of the matched vessel and is passed with ZipFp to
        ' funUpdateHelp.
        Dim VslFp As String = ""
        ' RmtCmdName stays empty unless a vessel matched and every command field was read, so an
        ' archive with no usable .vrc entry runs no command.
        Dim RmtCmdName As String = ""

        '=====================================================================================
        'load remote command from its zip file
        If FullPathFnZp <> "" Then
            Try
                ' The archive object comes from the main form, and funExportDatabase works on the
                ' same frmZALVINIA.zipCompressor field, so each user closes it before or after its
                ' own work.
                Dim ZipArc = frmZALVINIA.zipCompressor
                Try
                    ZipArc.Open(FullPathFnZp)
                    ErrorReading = 0
                Catch ex As Exception
                    ' A failed Open sets -1, which skips the entry loop and later the dispatch;
                    ' this path shows no message box.
                    ErrorReading = -1
                    ZipArc.Close()
                End Try
                If ErrorReading <> -1 Then

                    If ErrorReading = 0 Then
                        Dim NumPt As UShort
                        ' Entries are visited by index from 0 to FileCount - 1, and each one is
                        ' judged only by the text funRight returns for its name.
                        For NumPt = 0 To frmZALVINIA.zipCompressor.FileCount() - 1
                            ' FnExt is what funRight gives for the entry name and 4. The Select
                            ' below compares it with .vrc and .zip, both four characters long, and
                            ' any other value leaves the entry neither extracted nor read.
                            Dim FnExt = modCom.funRight(frmZALVINIA.zipCompressor.GetFileName(NumPt), 4)
                            ' Entries whose name would resolve outside the desktop folder, for
                            ' example one named ..\cmd.vrc, get FnExt cleared, so no case matches
                            ' and the entry is skipped.
                            If Not funIsInsideFolder(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory),
                                                     frmZALVINIA.zipCompressor.GetFileName(NumPt)) Then
                                FnExt = ""
                            End If
                            Select Case FnExt
                                Case ".vrc"
                                    ' The entry is extracted into the desktop folder under its own
                                    ' name, the folder just checked. Reading starts only when
                                    ' ExtractFile returns True.
                                    If frmZALVINIA.zipCompressor.ExtractFile(NumPt,
                                                                        Environment.GetFolderPath _
                                                                       (Environment.SpecialFolder.DesktopDirectory),
                                                                        frmZALVINIA.zipCompressor.GetFileName(NumPt),
                                                                        AddressOf zipprogress,
                                                                        0) Then
                                        ' The extracted file's path is rebuilt from the desktop
                                        ' folder and the entry name, joined with a backslash.
                                        VrcFp = Environment.GetFolderPath _
                                                        (Environment.SpecialFolder.DesktopDirectory) _
                                                        & "\" & frmZALVINIA.zipCompressor.GetFileName(NumPt)
                                        '####################################################################################
                                        ' Source file - compressed vessel configuration file
                                        Dim inFile As New IO.FileStream(VrcFp, IO.FileMode.Open)
                                        'create a GZipStream object to decompress the file
                                        Dim CompressZip As New IO.Compression.GZipStream(inFile, IO.Compression.CompressionMode.Decompress)
                                        ' Content is read in a fixed order: a length-prefixed
                                        ' string with the vessel prefix, then an Int32 command
                                        ' number, then seven length-prefixed strings. BinaryReader
                                        ' has no field markers, so whatever writes .vrc files must
                                        ' keep exactly this order.
                                        Dim objReader As New IO.BinaryReader(CompressZip)
                                        Dim FileVslCode As String = ""
                                        ' FoundVessel turns True only when a vessel matches both
                                        ' prefix and DBSystem, and it decides code -3 below.
                                        Dim FoundVessel As Boolean = False

                                        Try
                                            FileVslCode = objReader.ReadString()
                                            Dim VslNum As Integer
                                            ' Vessels is walked by position through ElementAt. The
                                            ' first entry whose VesselPrefix equals the file's
                                            ' code and whose DBSystem equals the application's
                                            ' DBSystem wins, and Exit For ends the search there. A
                                            ' vessel with the right prefix under another DBSystem
                                            ' does not match.
                                            For VslNum = 0 To (frmZALVINIA.ZALVINIA.Vessels.Count - 1)
                                                If frmZALVINIA.ZALVINIA.Vessels.ElementAt(VslNum).Value.VesselPrefix = FileVslCode _
                                                        And frmZALVINIA.ZALVINIA.Vessels.ElementAt(VslNum).Value.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                                                    FoundVessel = True
                                                    ' A new clsVessel is built from the matched entry's
                                                    ' ItemStamp with a new clsVesselPathCollection, and
                                                    ' its paths are then read back from that object.
                                                    Vessel = New clsVessel(frmZALVINIA.ZALVINIA.Vessels.ElementAt(VslNum).Value.ItemStamp, New clsVesselPathCollection)
                                                    VesselPaths = Vessel.VesselPaths
                                                    VslFp = VesselPaths.VesselPathCollection(1).Path

                                                    'read command information from input file command information
                                                    VesselCommand = New clsRCRemoteCommand(Vessel.DatabaseConnectionString)
                                                    ' The command fields are read only after the vessel
                                                    ' is known, because the command object is created
                                                    ' with that vessel's database connection string.
                                                    NewCommandNumber = objReader.ReadInt32()
                                                    VesselCommand.CommandNumber = NewCommandNumber
                                                    ' CommandCount is set equal to CommandNumber; a file
                                                    ' holding 42 makes both 42.
                                                    VesselCommand.CommandCount = VesselCommand.CommandNumber
                                                    VesselCommand.ItemStamp = objReader.ReadString()
                                                    VesselCommand.CommandDate = objReader.ReadString()
                                                    VesselCommand.CommandName = objReader.ReadString()
                                                    VesselCommand.CommandDBSystem = objReader.ReadString()
                                                    VesselCommand.CommandReceiver = objReader.ReadString()
                                                    VesselCommand.CommandStation = objReader.ReadString()
                                                    VesselCommand.CommandScriptFile = objReader.ReadString()
                                                    ' RmtCmdName is set only after every field was read,
                                                    ' so a read failure partway leaves it empty with
                                                    ' code -2 set.
                                                    RmtCmdName = VesselCommand.CommandName
                                                    Exit For
                                                End If
                                            Next
                                            ' No matching vessel gives code -3; the command fields
                                            ' stay unread and nothing is inserted.
                                            If FoundVessel = False Then
                                                ErrorReading = -3
                                                XtraMessageBox.Show("Vessel not found.", "",
                                                                    MessageBoxButtons.OK,
                                                                    MessageBoxIcon.Error)
                                            End If
                                        Catch ex As Exception
                                            ' Any exception while reading ends here with code -2,
                                            ' such as a stream that ends before all fields are
                                            ' read or content that is not GZip data.
                                            ErrorReading = -2
                                            XtraMessageBox.Show("Improper file format. Remote comman not loaded.",
                                                                "",
                                                                MessageBoxButtons.OK,
                                                                MessageBoxIcon.Error)
                                        Finally
                                            ' Finally closes the reader on every path, which also
                                            ' closes the GZip stream and the file stream beneath
                                            ' it, so the extracted file is released.
                                            objReader.Close()
                                        End Try

                                        ' The record is written only when reading succeeded and
                                        ' the vessel matched.
                                        If ErrorReading = 0 Then
                                            'write command record into database with commands table.
                                            Dim itemstmp As String = VesselCommand.ItemStamp
                                            ' Duplicates are found by ItemStamp. A command already
                                            ' in the database gets code -6 and is not run again,
                                            ' so loading the same archive twice runs its command
                                            ' once.
                                            Dim cdres As Boolean = VesselCommand.IsInDatabase(itemstmp)
                                            If cdres = False Then
                                                VesselCommand.UpdateNew()
                                            Else
                                                ErrorReading = -6
                                                XtraMessageBox.Show("Remote command already loaded.",
                                                                    "",
                                                                    MessageBoxButtons.OK,
                                                                    MessageBoxIcon.Error)
                                            End If
                                        End If
                                        '###################################################################################
                                    End If

                                Case ".zip" 'file with commands change vessel configuration
                                    frmZALVINIA.zipCompressor.ExtractFile(NumPt,
                                                                     Environment.GetFolderPath _
                                                                     (Environment.SpecialFolder.DesktopDirectory),
                                                                      frmZALVINIA.zipCompressor.GetFileName(NumPt),
                                                                      AddressOf zipprogress,
                                                                      0)
                                    ' ZipFp is set whether ExtractFile succeeds or not;
                                    ' funUpdateHelp is its only reader.
                                    ZipFp = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) _
                                                & "\" & frmZALVINIA.zipCompressor.GetFileName(NumPt)

                            End Select
                        Next
                        ' The archive is closed here after the last entry, once the loop finishes
                        ' without an exception.
                        ZipArc.Close()
                    End If
                End If
                ZipArc = Nothing
            Catch ex As Exception
                ' Exceptions not caught further in end here, such as a failure to open the
                ' extracted .vrc file. The shared archive is closed, code -4 is set and the
                ' exception message is shown.
                frmZALVINIA.zipCompressor.Close()
                ErrorReading = -4
                XtraMessageBox.Show(ex.Message,
                                    "Command decompression error.",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            End Try
        Else
            ' An empty path gets -5 and the archive is never touched.
            ErrorReading = -5
            XtraMessageBox.Show("Improper remote command file name.",
                                "",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
        End If

        '###################################################################
        If ErrorReading <> 0 Then GoTo FinishProcedure
        '###################################################################
        '-----------------------------------------------------------------------------------
        Select Case RmtCmdName
            ' The name read from the file picks the branch. A name that matches no case leaves the
            ' inserted record as it is and shows nothing. This branch only reports the load and
            ' does not change CommandStation.
            Case "Synchronize archive export data"
                XtraMessageBox.Show("Remote command:" & vbLf &
                                    "Synchronize archive export data - " &
                                    "successfully loaded." & vbLf &
                                    "Required archive data will be enclosed to next synchronization file.",
                                    "",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
            Case "Clear export data"
                Dim MessageArray As New ArrayList
                ' The synchronizer is built for the matched vessel with the vessels connection
                ' string, the application's notifications and a new message list.
                Synchronizer = New clsSynchronizer(Vessel,
                                                   Vessel.VesselsConnectionString,
                                                   frmZALVINIA.ZALVINIA.Notifications,
                                                   MessageArray)

                '---------------------------------------------------------------------------
                'clear export tables and update command state to "Executed"
                If Synchronizer.ClearExportData() Then
                    ' Success and failure are both stored: CommandStation becomes Executed or Err
                    ' and UpdateEdit writes it to the command record. Most branches below repeat
                    ' this pattern.
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Clear export data - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Clear export data - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                End If
                '---------------------------------------------------------------------------
            Case "Change export counter to value"
                '---------------------------------------------------------------------------
                'change export counter to value, 
                'Value is - next generated update number
                '---------------------------------------------------------------------------
                Vessel.VesselStatus.LastUpdateGenerated = VesselCommand.CommandScriptFile
                ' For this command CommandScriptFile carries the counter value, not a script name.
                ' Only an UpdateEdit result of 1 counts as success.
                Dim res = Vessel.VesselStatus.UpdateEdit()
                If res = 1 Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Change export counter to value - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Change export counter to value - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                End If
                '---------------------------------------------------------------------------
            Case "Change import counter to value"
                '---------------------------------------------------------------------------
                'change import counter to value,
                'Value is - next loaded update number
                '---------------------------------------------------------------------------
                Vessel.VesselStatus.LastUpdateLoaded = VesselCommand.CommandScriptFile
                ' Mirrors the export counter branch but writes LastUpdateLoaded; any result other
                ' than 1 marks the command Err.
                Dim res = Vessel.VesselStatus.UpdateEdit()
                If res = 1 Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Change import counter to value - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Change import counter to value - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                End If
                '---------------------------------------------------------------------------
            Case "Export complete database"
                'export complede database to backup image file
                Dim retcode = funExportDatabase(Vessel)
                ' funExportDatabase returns 0 only when both the backup and its zip succeeded. It
                ' returns -1 on any failure, including a vessel with no SQL Server connection
                ' string.
                If retcode = 0 Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Export complete database - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Export complete database - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If

            Case "Backup database"
                '-----------------------
                'backup complete database to backup image file
                Dim retcode = funBackUpDatabase(Vessel)
                ' funBackUpDatabase returns -1 when the connection string is empty or the backup
                ' raises an exception, and 0 otherwise.
                If retcode = 0 Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Backup database - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Backup database - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If

            Case "Enforce database conversion to 5.2"

                Dim retCode As Boolean
                ' The conversion gets the vessel's name and database connection string and reports
                ' success as a Boolean rather than a code.
                retCode = frmZALVINIA.ZALVINIA.funConvertDatabaseFrom51To52(Vessel.VesselName,
                                                Vessel.DatabaseConnectionString)
                If retCode = True Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Enforce database conversion to 5.2 - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Enforce database conversion to 5.2 - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If

            ' CommandScriptFile is passed on together with the matched vessel, and the Boolean
            ' result decides between Executed and Err.
            Case "Convert Daily Report"
                'convert Daily Report, import contents to database
                If funConvertDailyReport(VesselCommand.CommandScriptFile, Vessel) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Convert Daily Report - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Convert Daily Report - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            ' Only CommandScriptFile is passed here, with no vessel; the servers and
            ' synchronization branches below follow the same form.
            Case "Configure system - common"
                'configure system, common configurations, 
                If funConfigureCommon(VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - common - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - common - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If

            Case "Configure system - servers"
                'configure system, FTP and UKSC servers configurations, 
                If funConfigureServers(VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - servers - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - servers - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            Case "Configure system - synchronization"
                'configure system, synchronization configuration, 
                If funConfigureSynchronization(VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - synchronization - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure system - synchronization - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            ' Both vessel configuration branches pass the matched vessel together with
            ' CommandScriptFile.
            Case "Configure vessel - engine"
                'configure vessel - engine configuration, 
                If funConfigureVesselEngine(Vessel, VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure vessel - engine - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure vessel - engine - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            Case "Configure vessel - miscellaneous"
                If funConfigureVesselMiscelaneous(Vessel, VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure vessel - miscellaneous - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Configure vessel - miscellaneous - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            ' Unlike the other branches, this one appends to CommandStation instead of replacing
            ' it. Starting from A# with DongleNumber 123, success makes it A#123# and failure
            ' makes it A#123#Err#.
            Case "Update configuration on all stations"
                'configure all stations
                If funConfigureAllStations(VesselCommand.CommandScriptFile) Then
                    VesselCommand.CommandStation = VesselCommand.CommandStation + frmZALVINIA.ZALVINIA.DongleNumber + "#"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Update configuration on all stations - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = VesselCommand.CommandStation + frmZALVINIA.ZALVINIA.DongleNumber + "#Err#"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Update configuration on all stations - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            ' funUpdateHelp receives the extracted .zip path and the vessel's path at index 1.
            ' ZipFp is empty when the archive held no accepted .zip entry, and a result of 0
            ' counts as success.
            Case "Update help"
                'update help files
                If funUpdateHelp(ZipFp, VslFp) = 0 Then
                    VesselCommand.CommandStation = "Executed"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Update help - " &
                                        "successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                Else
                    VesselCommand.CommandStation = "Err"
                    VesselCommand.UpdateEdit()
                    XtraMessageBox.Show("Remote command:" & vbLf &
                                        "Update help - " &
                                        "NOT successfully executed.",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If

        End Select
' Every early exit lands on this label, and the method then simply ends.
FinishProcedure:

    End Sub
    ''' <summary>
    ''' Both paths are resolved to absolute form, and the target is tested against the base with one
    ''' trailing separator added. For example, a base of C:\Desk does not contain C:\Desktop2\a.vrc.
    ''' Combine followed by GetFullPath collapses .. segments, and a rooted entry name replaces the
    ''' base, so the real target is judged either way. Case is ignored, and any exception, such as
    ''' illegal characters in the name, yields False.
    ''' </summary>
    Private Function funIsInsideFolder(ByVal nBaseFolder As String, ByVal nEntryName As String) As Boolean
        'true when the entry name resolves to a location inside the base folder
        Try
            ' TrimEnd followed by one added separator leaves exactly one trailing separator,
            ' whether the input had none or several.
            Dim BaseFull As String = IO.Path.GetFullPath(nBaseFolder).TrimEnd(IO.Path.DirectorySeparatorChar,
                                                                            IO.Path.AltDirectorySeparatorChar) _
                                     & IO.Path.DirectorySeparatorChar
            Dim TargetFull As String = IO.Path.GetFullPath(IO.Path.Combine(BaseFull, nEntryName))
            Return TargetFull.StartsWith(BaseFull, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Backs up the vessel's SQL Server database to a .bak file in path 3, packs it into a zip of
    ''' the same name and deletes the .bak. Returns 0 on full success and -1 on any failure. An
    ''' empty connection string returns -1 without a message.
    ''' </summary>
    Private Function funExportDatabase(ByRef Vessel As clsVessel) As Integer
        'export complete database to a backup file compressed in a zip file

        'defines
        Dim Synchronizer As clsSynchronizer
        Dim VesselExport As Integer
        Dim VesselPaths As clsVesselPathCollection

        '############################################################
        'Declare new configuration variables 
        Dim NewVesselPath As String
        Dim DBCS As String
        Dim SourceConnection As System.Data.SqlClient.SqlConnection
        Dim Sqlbackup As String
        Dim ProceedCommand As System.Data.SqlClient.SqlCommand
        Dim StatusCommand As Integer
        '###############################################################
        '###############################################################

        VesselPaths = Vessel.VesselPaths
        'read path data from Paths table to NewvesselPath
        NewVesselPath = VesselPaths.VesselPathCollection(3).Path
        ' VesselExport starts at 0, and each failure step sets it to -1.
        VesselExport = 0
        '##############################################################################
        'if source is mssql database
        If Vessel.DatabaseConnectionString <> "" Then
            'data base is centralized and installed under SQL server
            DBCS = Vessel.DatabaseConnectionString
            SourceConnection = New System.Data.SqlClient.SqlConnection(DBCS)

            ' The database name, file path and backup set name are bound as parameters, not pasted
            ' into the SQL text. NOINIT appends a new backup set to an existing .bak instead of
            ' overwriting it.
            Sqlbackup = "BACKUP DATABASE @DbName" _
                        & " TO  DISK = @DiskPath " _
                        & "WITH NOFORMAT, NOINIT, " _
                        & " NAME = @BackupName, SKIP, NOREWIND, " _
                        & "NOUNLOAD,  STATS = 10"

            ProceedCommand = New System.Data.SqlClient.SqlCommand _
                                (Sqlbackup, SourceConnection)
            ProceedCommand.Parameters.AddWithValue("@DbName", Vessel.VesselPrefix)
            ' NewVesselPath is joined to the prefix directly, so it must end in a separator:
            ' D:\Bak\ and ABC give D:\Bak\ABC.bak, while D:\Bak would give D:\BakABC.bak.
            ProceedCommand.Parameters.AddWithValue("@DiskPath", NewVesselPath & Vessel.VesselPrefix & ".bak")
            ProceedCommand.Parameters.AddWithValue("@BackupName", Vessel.VesselPrefix)


            '##############################################################################
            'clear zip file, if it was created before
            Dim ZipNm As String = NewVesselPath & Vessel.VesselPrefix & ".zip"
            If IO.File.Exists(ZipNm) Then IO.File.Delete(ZipNm)


            Dim MessageArray As New ArrayList
            ' ClearExportData must succeed before the backup runs; if it returns False, nothing is
            ' backed up and the result is -1.
            Synchronizer = New clsSynchronizer(Vessel,
                                               Vessel.VesselsConnectionString,
                                               frmZALVINIA.ZALVINIA.Notifications,
                                               MessageArray)

            '---------------------------------------------------------------------------
            'clear export tables so that export database will not contain non required data
            If Synchronizer.ClearExportData() Then


                '#####################################################################
                Try   'catch errors during data reading
                    Dim ZipStatus As Integer = 0

                    ' The connection is open only around the backup statement and is closed before
                    ' compression starts.
                    SourceConnection.Open()
                    ' For a BACKUP statement ExecuteNonQuery reports no affected row count, so -1
                    ' is the value checked below as success.
                    StatusCommand = ProceedCommand.ExecuteNonQuery
                    SourceConnection.Close()

                    'backup table created successfully - compress file in zip file

                    If StatusCommand = -1 Then
                        Try
                            Dim zipCompressor As Evvotra.ZIP.ZipArchive = frmZALVINIA.zipCompressor

                            ' Level 9 asks for the strongest compression. Close comes before
                            ' Create so that any archive still open on the shared compressor is
                            ' released first.
                            zipCompressor.CompressionLevel = 9
                            zipCompressor.Close()
                            zipCompressor.Create(NewVesselPath & Vessel.VesselPrefix & ".zip")

                            Try
                                ' The .bak is stored in the zip under its bare file name, without
                                ' the folder.
                                zipCompressor.AddFile(NewVesselPath & Vessel.VesselPrefix & ".bak",
                                                      Vessel.VesselPrefix & ".bak",
                                                      AddressOf zipprogress, 0)

                            Catch ex As Exception
                                zipCompressor.Close()
                                ' A failed AddFile sets ZipStatus to -1, which keeps the .bak on
                                ' disk and makes the function return -1.
                                ZipStatus = -1
                            End Try

                            zipCompressor.Close()

                            ' The .bak is deleted only after it was added without error, so a
                            ' failed zip still leaves the backup file.
                            If ZipStatus = 0 AndAlso System.IO.File.Exists(NewVesselPath & Vessel.VesselPrefix & ".bak") Then
                                System.IO.File.Delete(NewVesselPath & Vessel.VesselPrefix & ".bak")
                            End If

                            zipCompressor = Nothing

                            ' The dialog's archive file list is cleared once compression is done.
                            chklstArchiveFiles.Items.Clear()
                        Catch ex As Exception
                            ZipStatus = -1
                            XtraMessageBox.Show("Can not compress database", "",
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Error)
                        End Try
                    Else
                        VesselExport = -1
                        XtraMessageBox.Show("Can not backup database", "",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                    End If
                    ' The two statuses are merged: VesselExport keeps an earlier -1 and otherwise
                    ' takes ZipStatus, so 0 means the backup and the zip both succeeded.
                    If VesselExport = 0 Then VesselExport = ZipStatus
                    If VesselExport = 0 Then
                        XtraMessageBox.Show("Database backup file stored in folder:" & vbLf _
                                            & Vessel.VesselPaths.VesselPathCollection(3).Path _
                                            & Vessel.VesselPrefix & ".zip",
                                            "",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    ' Exceptions from opening the connection or running the backup close the
                    ' connection and return -1, showing the exception message.
                    SourceConnection.Close()
                    VesselExport = -1
                    XtraMessageBox.Show(ex.Message.ToString(), "",
                               MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                End Try

            Else
                ' When export data cannot be cleared, the backup is skipped and the result is -1.
                VesselExport = -1
                XtraMessageBox.Show("Can not clear export data", "",
                                               MessageBoxButtons.OK,
                                                MessageBoxIcon.Error)
            End If


            '####################################################################
        Else
            'source is sqlce database
            'data base is distributed and installed under SQL CE
            VesselExport = -1
        End If

        ' The result is returned by assigning to the function name.
        funExportDatabase = VesselExport
    End Function

    ''' <summary>
    ''' Runs the same parameterized BACKUP statement into the .bak file under path 3, but neither
    ''' clears export data nor compresses the result, so the .bak stays in place. Returns -1 when
    ''' the connection string is empty or the backup raises an exception, and 0 otherwise.
    ''' </summary>
    Private Function funBackUpDatabase(ByRef Vessel As clsVessel) As Integer
        'backup complete database to a backup file

        'defines
        Dim Synchronizer As clsSynchronizer
        Dim VesselExport As Integer
        Dim VesselPaths As clsVesselPathCollection

        '############################################################
        'Declare new configuration variables 
        Dim NewVesselPath As String
        Dim DBCS As String
        Dim SourceConnection As System.Data.SqlClient.SqlConnection
        Dim Sqlbackup As String
        Dim ProceedCommand As System.Data.SqlClient.SqlCommand
        Dim StatusCommand As Integer
        '###############################################################
        '###############################################################

        VesselPaths = Vessel.VesselPaths
        'read path data from Paths table to NewvesselPath
        NewVesselPath = VesselPaths.VesselPathCollection(3).Path
        VesselExport = 0
        '##############################################################################
        'if source is mssql database
        If Vessel.DatabaseConnectionString <> "" Then
            'data base is centralized and installed under SQL server
            DBCS = Vessel.DatabaseConnectionString
            SourceConnection = New System.Data.SqlClient.SqlConnection(DBCS)

            Sqlbackup = "BACKUP DATABASE @DbName" _
                        & " TO  DISK = @DiskPath " _
                        & "WITH NOFORMAT, NOINIT, " _
                        & " NAME = @BackupName, SKIP, NOREWIND, " _
                        & "NOUNLOAD,  STATS = 10"

            ProceedCommand = New System.Data.SqlClient.SqlCommand _
                                (Sqlbackup, SourceConnection)
            ProceedCommand.Parameters.AddWithValue("@DbName", Vessel.VesselPrefix)
            ProceedCommand.Parameters.AddWithValue("@DiskPath", NewVesselPath & Vessel.VesselPrefix & ".bak")
            ProceedCommand.Parameters.AddWithValue("@BackupName", Vessel.VesselPrefix)


            Dim MessageArray As New ArrayList
            Synchronizer = New clsSynchronizer(Vessel,
                                               Vessel.VesselsConnectionString,
                                               frmZALVINIA.ZALVINIA.Notifications,
                                               MessageArray)


            '#####################################################################
            Try   'catch errors during data reading
                ' The connection is open only for the backup statement, and a status of -1 shows
                ' where the .bak was written.
                SourceConnection.Open()
                StatusCommand = ProceedCommand.ExecuteNonQuery
                SourceConnection.Close()

                'backup table created successfully

                If StatusCommand = -1 Then
                    XtraMessageBox.Show("Database backup file stored in folder:" & vbLf _
                                        & Vessel.VesselPaths.VesselPathCollection(3).Path _
                                        & Vessel.VesselPrefix & ".bak",
                                        "",
                                        MessageBoxButtons.OK,
                                        MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                ' An exception closes the connection, shows its message and makes the result -1.
                SourceConnection.Close()
                VesselExport = -1
                XtraMessageBox.Show(ex.Message.ToString(), "",
                           MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            End Try

            '####################################################################
        Else
            'source is sqlce database
            'data base is distributed and installed under SQL CE
            VesselExport = -1
        End If

        ' The result is returned by assigning to the function name.
        funBackUpDatabase = VesselExport
    End Function
End Class
