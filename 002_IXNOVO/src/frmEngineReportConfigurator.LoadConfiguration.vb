' Loads an engine report configuration from a gzip-compressed binary file and replaces the stored
' engines and engine items with its records. The handler reads the whole file first, rejects it if
' its version is newer than the database's, then checks that every section it met became a valid
' record. Only then does it delete every old record, write the new ones and rebuild the form's
' EngineReport from the vessel's connection strings. LeftRemainString is the helper the parser
' uses to spot section headers. procSetUpButtons switches off four editing areas of the form when
' the current user's access check fails.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.IO.Compression
Imports IXNOVO.LookupReposData
Imports IXNOVO.clsEREngineReportEngine
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft
Imports System.Security.Cryptography

Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import on one button click. Any failure along the way ends with a message
    ''' box, and the stored configuration is then left untouched, except in the replace phase at the
    ''' end.
    ''' </summary>
    Private Sub cbtLoadERConfiguration_Click(sender As Object, e As EventArgs) Handles cbtLoadERConfiguration.Click
        ' This stays empty when the dialog is cancelled, and nothing is then opened.
        Dim fileName As String = ""
        ' This holds the first string in the file. It is compared with the database version before
        ' any record is parsed.
        Dim fileVersion As String
        ' Each of these two counts the section headers of its kind, not the records that read
        ' cleanly. Their sum is compared with the sizes of the new lists once the loop ends.
        Dim engineCount As Integer = 0
        Dim detailCount As Integer = 0

        ' The dialog opens on the user's desktop folder every time, not on the last folder used.
        dlgLoadConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' Cancelling the dialog leaves the method without touching the file or the database.
        If dlgLoadConfiguration.ShowDialog() = DialogResult.OK Then
            fileName = dlgLoadConfiguration.FileName
            ' A blank file name is skipped the same way as a cancel, so FileStream is never given
            ' an empty path.
            If fileName <> "" Then
                ' This is used only as the loop counter. Its value after the loop is not read.
                Dim lineIndex As Integer
                ' Only the old lists get the vessel connection strings. The new lists start empty
                ' and are filled only from records that read cleanly.
                Dim oldEngines As New clsEREngineListExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                ' The records held in this list and in oldEngines are the ones UpdateDelete is
                ' called on when the file reads cleanly.
                Dim oldDetails As New clsEREngineDetailListExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                Dim newEngines As New clsEREngineListExpImp()
                Dim newDetails As New clsEREngineDetailListExpImp()
                ' The stream and reader are declared outside the Try so the outer Catch can close
                ' whichever of them was created.
                Dim fileStream As FileStream = Nothing
                Dim reader As BinaryReader = Nothing
                ' Everything from opening the file to writing the database sits inside this one
                ' Try. A failure at any point reaches the single Catch at the end.
                Try
                    ' FileMode.Open throws when the file does not exist. The outer Catch then
                    ' shows that exception's message, and no record is read.
                    fileStream = New FileStream(fileName, FileMode.Open)
                    ' The decompressing stream has no variable of its own outside this block. It
                    ' is closed through the BinaryReader that wraps it.
                    Dim zipStream As New GZipStream(fileStream, CompressionMode.Decompress)
                    reader = New BinaryReader(zipStream)
                    ' BinaryReader.ReadString reads a length-prefixed string, so the version must
                    ' be the first value the writer put into the stream.
                    fileVersion = reader.ReadString()
                    ' The file's version is compared as a number with the database version. A file
                    ' newer than the database is rejected before any record is read. An equal or
                    ' older version is accepted.
                    If modCom.StrToSng(fileVersion) > modCom.StrToSng(Vessel.VesselStatus.DBVersion) Then
                        ' The reader is closed before the message is shown. On this path the lists
                        ' are never filled and nothing in the database changes.
                        reader.Close()
                        XtraMessageBox.Show("Improper Engine Report configuration file version: " & fileVersion, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Else
                        ' The three markers are runs of the same character: two mark a section
                        ' header, three close a record, four end the file. The file-end check runs
                        ' first, so four marks are never taken as a header.
                        Dim itemEnd As String = Chr(135) & Chr(135) & Chr(135)
                        ' Because Select Case compares the whole string, only a string that is
                        ' exactly the four-mark run ends the loop. Longer runs fall through to the
                        ' header check.
                        Dim fileEnd As String = Chr(135) & Chr(135) & Chr(135) & Chr(135)
                        ' Only the first two characters of a string are compared with this mark,
                        ' through LeftRemainString.
                        Dim sectionMark As String = Chr(135) & Chr(135)
                        ' This is overwritten on every pass, so it only ever holds the most recent
                        ' string read at top level.
                        Dim line As String = ""
                        ' This keeps its value between passes but is assigned afresh at every
                        ' header. The Select below only ever sees the name of the current header.
                        Dim sectionName As String = ""

                        ' The loop stops at the file-end marker or after ten million strings,
                        ' whichever comes first. A file with no end marker therefore cannot loop
                        ' forever.
                        For lineIndex = 1 To 10000000
                            ' A failed read, such as running past the end of the decompressed
                            ' stream, is passed on to the outer handler, so a truncated file
                            ' replaces nothing.
                            Try
                                ' Inside a record, the fields are read by the record's own code
                                ' further down. This read only sees what comes between records.
                                line = reader.ReadString()
                            Catch ex As Exception
                                Throw
                            End Try
                            ' The end marker is tested before the header check. This keeps the
                            ' loop from treating it as a section.
                            Select Case line
                                Case fileEnd
                                    ' Leaving the loop here skips any bytes that follow the
                                    ' marker. The reader is then closed and the counts compared.
                                    Exit For
                                ' An empty string or one without the header mark is read and
                                ' dropped, and the loop moves to the next string.
                                Case Else
                                    ' A string starting with the two-character mark opens a
                                    ' section. Its name must match "EREngines" or "EREngineItems",
                                    ' or the following strings are skipped one at a time as
                                    ' ordinary lines.
                                    If line <> "" AndAlso LeftRemainString(line, 2) = sectionMark Then
                                        ' The string that LeftTrimString returns for the header is
                                        ' what is matched against the section names below.
                                        sectionName = modCom.LeftTrimString(line, 2)
                                        ' One string follows the header before the first field
                                        ' tag, and it is consumed here.
                                        line = reader.ReadString()
                                        ' The value returned here is not stored, so this call only
                                        ' matters if LeftTrimString itself has side effects.
                                        modCom.LeftTrimString(line, 2)
                                        ' A header whose name matches neither case has still
                                        ' consumed the extra string read just above. Neither
                                        ' counter changes for it.
                                        Select Case sectionName
                                            Case "EREngines"
                                                ' The count goes up as soon as the header is seen,
                                                ' even if the record later fails. This is what lets
                                                ' the check after the loop detect partial reads.
                                                engineCount += 1
                                                ' The record is built with the vessel's connection
                                                ' strings so that its UpdateNew call can later write
                                                ' it.
                                                Dim engine As New clsEREngineExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                                                ' The flag only ever goes from True to False. One
                                                ' bad field is enough to drop the whole engine while
                                                ' it still counts toward engineCount.
                                                Dim engineValid As Boolean = True
                                                ' Each field is a tag string followed by its value,
                                                ' and they must come in exactly this order. A tag
                                                ' that does not match marks the record invalid, as
                                                ' does an exception from a read.
                                                Try
                                                    ' When a tag does not match, its value is not read.
                                                    ' The next field's ReadString then starts on those
                                                    ' unread value bytes, so the fields after it usually
                                                    ' fail too.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ItemStamp" Then
                                                        engine.ItemStamp = reader.ReadString()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' If the previous field left bytes unread, this tag
                                                    ' read begins inside them and the Boolean is never
                                                    ' reached.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "IsFlyWheelBearing" Then
                                                        ' The value types here must match what the writer
                                                        ' stored: a Boolean for this flag, Int32 for the
                                                        ' counts, and strings for the rest. A mismatch
                                                        ' shifts every later read in the stream.
                                                        engine.IsFlyWheelBearing = reader.ReadBoolean()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The engine name is read here as a plain string. No
                                                    ' check is made that it is unique among the engines
                                                    ' in the file.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "EngineName" Then
                                                        engine.EngineName = reader.ReadString()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' Engine type is read as a string like the other
                                                    ' text fields, so any text the writer stored is
                                                    ' accepted unchanged.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "EngineType" Then
                                                        engine.EngineType = reader.ReadString()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The component number is kept as a string, so
                                                    ' leading zeros or non-digit characters in the file
                                                    ' survive unchanged.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ComponentNumber" Then
                                                        engine.ComponentNumber = reader.ReadString()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The cylinder count type is stored as a string,
                                                    ' even though the fields that follow are integers.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "EngineCylinderCountType" Then
                                                        engine.EngineCylinderCountType = reader.ReadString()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberBlocks" Then
                                                        ' From here the counts are Int32 values of four
                                                        ' bytes each. A Boolean or string in their place
                                                        ' would shift every read after it.
                                                        engine.NumberBlocks = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' No range check is made on any count. A negative or
                                                    ' zero value from the file is stored as it stands.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberCylinderCovers" Then
                                                        engine.NumberCylinderCovers = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberCylinderLiners" Then
                                                        engine.NumberCylinderLiners = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The per-cylinder valve count below is read
                                                    ' separately from this total. The import does not
                                                    ' check one against the other.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberInjectionValves" Then
                                                        engine.NumberInjectionValves = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' This tag is a longer name that begins with the
                                                    ' previous one. The comparison is on the whole
                                                    ' string, so the two tags cannot be confused.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberInjectionValvesPerCyl" Then
                                                        engine.NumberInjectionValvesPerCyl = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' Each remaining count is read with the same
                                                    ' tag-then-Int32 pattern as the counts before it.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberPistonCranks" Then
                                                        engine.NumberPistonCranks = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberCrossHeadBearings" Then
                                                        engine.NumberCrossHeadBearings = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The crank pin, main bearing and crosshead counts
                                                    ' are three separate fields, in the fixed order
                                                    ' shown.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberCrankPinBearings" Then
                                                        engine.NumberCrankPinBearings = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberMainBearings" Then
                                                        engine.NumberMainBearings = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The fuel pump count follows the bearing counts and
                                                    ' must be at this position for the read to succeed.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberFuelPumps" Then
                                                        engine.NumberFuelPumps = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' The turbocharger and air cooler counts are the
                                                    ' last two before the exhaust valve count, in this
                                                    ' order.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberTurbochargers" Then
                                                        engine.NumberTurbochargers = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberAirCoolers" Then
                                                        engine.NumberAirCoolers = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                Try
                                                    ' This is the last engine field. After it the reader
                                                    ' is expected to sit on the record's closing string.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "NumberExhaustValves" Then
                                                        engine.NumberExhaustValves = reader.ReadInt32()
                                                    Else
                                                        engineValid = False
                                                    End If
                                                Catch ex As Exception
                                                    engineValid = False
                                                End Try
                                                ' This consumes the item-end string that closes the
                                                ' engine record. It is not checked against the
                                                ' marker.
                                                reader.ReadString()
                                                ' An invalid engine is dropped here but has already
                                                ' been counted. That difference alone is enough to
                                                ' stop the replace after the loop.
                                                If engineValid Then
                                                    ' Engines go into the new list in file order, and
                                                    ' UpdateNew later writes them in that same order.
                                                    newEngines.Add(engine)
                                                End If
                                            ' Item sections can be mixed freely with engine
                                            ' sections. The two counters are only added together
                                            ' after the loop.
                                            Case "EREngineItems"
                                                ' This is counted before parsing for the same reason
                                                ' as engines: a failed item makes the totals differ
                                                ' and blocks the replace.
                                                detailCount += 1
                                                ' Like engines, each item carries the vessel's
                                                ' connection strings so that UpdateNew can write it
                                                ' later.
                                                Dim engineDetail As New clsEREngineDetailExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
                                                ' Once set to False, this flag stays False for the
                                                ' rest of the item, whatever the later fields hold.
                                                Dim detailValid As Boolean = True
                                                ' Item fields follow the same tag-then-value order
                                                ' rule as engine fields. A tag mismatch or a read
                                                ' exception marks the item invalid.
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ItemStamp" Then
                                                        engineDetail.ItemStamp = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' IsCommon is a Boolean, so exactly one byte must
                                                    ' follow its tag in the stream.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "IsCommon" Then
                                                        engineDetail.IsCommon = reader.ReadBoolean()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ComponentNumber" Then
                                                        engineDetail.ComponentNumber = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' The job number and item code are read as strings
                                                    ' in this order, right after the component number.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "JobNumber" Then
                                                        engineDetail.JobNumber = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ItemCode" Then
                                                        engineDetail.ItemCode = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' The item's engine name is read as text only. It is
                                                    ' not looked up in the engines read from the same
                                                    ' file.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "EngineName" Then
                                                        engineDetail.EngineName = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' Block number and arrow direction are both Int32
                                                    ' and must follow in this order.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "EngineBlockNumber" Then
                                                        engineDetail.EngineBlockNumber = reader.ReadInt32()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "ArrowDirection" Then
                                                        engineDetail.ArrowDirection = reader.ReadInt32()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' The two single-letter tags are read as Int32
                                                    ' values, X first and then Y.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "X" Then
                                                        engineDetail.X = reader.ReadInt32()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "Y" Then
                                                        engineDetail.Y = reader.ReadInt32()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                Try
                                                    ' AlterNumber is the last item field and is kept as
                                                    ' the string the file holds.
                                                    If modCom.LeftTrimString(reader.ReadString(), 2) = "AlterNumber" Then
                                                        engineDetail.AlterNumber = reader.ReadString()
                                                    Else
                                                        detailValid = False
                                                    End If
                                                Catch ex As Exception
                                                    detailValid = False
                                                End Try
                                                ' This consumes the item-end string that closes the
                                                ' item record. It is not checked against the marker.
                                                reader.ReadString()
                                                ' A failed item is not added, yet detailCount
                                                ' already includes it, so the totals after the loop
                                                ' will differ.
                                                If detailValid Then
                                                    ' Items are kept in file order and written after all
                                                    ' the engines.
                                                    newDetails.Add(engineDetail)
                                                End If
                                        End Select
                                    End If
                            End Select
                        Next
                        ' Closing the BinaryReader also closes the GZipStream and the FileStream
                        ' beneath it.
                        reader.Close()

                        ' The stored configuration is replaced only when every section header
                        ' produced a valid record. The counters go up before a record is parsed,
                        ' so any record that fails to read leaves the totals unequal. For example,
                        ' 3 engine sections and 40 item sections with one item failing gives 43
                        ' against 42, and nothing is deleted or written.
                        If engineCount + detailCount = newEngines.Count + newDetails.Count Then
                            ' All old engines and items are deleted before any new record is
                            ' written. If a new engine or item shared its identity with an old
                            ' one, deleting afterwards would remove it again.
                            For index As Integer = 0 To oldEngines.Count - 1
                                ' Each old engine is removed by its own UpdateDelete call, one
                                ' record at a time, in list order.
                                oldEngines(index).UpdateDelete(False, "")
                            Next
                            For index As Integer = 0 To oldDetails.Count - 1
                                ' Old items are deleted only after all old engines have been
                                ' deleted.
                                oldDetails(index).UpdateDelete(False, "")
                            Next
                            For index As Integer = 0 To newEngines.Count - 1
                                ' Engines are written before items, so the new engines are all
                                ' written by the time the first item is.
                                newEngines(index).UpdateNew(False, "")
                            Next
                            For index As Integer = 0 To newDetails.Count - 1
                                ' Each item is written by its own UpdateNew call, in the order it
                                ' was read from the file.
                                newDetails(index).UpdateNew(False, "")
                            Next
                            ' The report object is rebuilt after the replace so that it reflects
                            ' the configuration just written.
                            EngineReport = New clsEREngineReport(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel)
                        Else
                            ' When the totals differ, nothing is deleted or written, and the
                            ' stored configuration stays as it was.
                            XtraMessageBox.Show("Engine Report configuration file not properly readed.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        End If
                    End If
                Catch ex As Exception
                    ' Any other exception, including one raised while opening or decompressing the
                    ' file, only shows its message.
                    If reader IsNot Nothing Then
                        ' Closing the reader also closes the decompressing stream and the file
                        ' beneath it, so the file stream needs no separate close in this branch.
                        reader.Close()
                    ElseIf fileStream IsNot Nothing Then
                        ' This branch is reached only when the file opened but the reader was
                        ' never created, for example when building the decompressing stream
                        ' failed.
                        fileStream.Close()
                    End If
                    ' Only the exception's message is shown. Its type and stack are not reported.
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first RemainLeftCharsNumber characters, or the whole string when it is no longer
    ''' than that. For example, ("abcd", 2) gives "ab" and ("a", 2) gives "a". A Nothing argument
    ''' throws when its Length is read.
    ''' </summary>
    Private Function LeftRemainString(StringToTrim As String, RemainLeftCharsNumber As Integer) As String
        ' Both branches below assign the result, so Nothing is never returned for a string that
        ' has a Length.
        Dim result As String = Nothing
        Dim length As Integer = StringToTrim.Length
        ' For example, "‡‡Name" with 2 is longer than 2, so only its first two characters are
        ' returned for the header comparison.
        If length > RemainLeftCharsNumber Then
            ' A negative count would pass this test for any string and make Substring throw
            ' ArgumentOutOfRangeException.
            result = StringToTrim.Substring(0, RemainLeftCharsNumber)
        ElseIf length <= RemainLeftCharsNumber Then
            ' This branch also covers equal length: ("ab", 2) returns "ab" itself.
            result = StringToTrim
        End If
        Return result
    End Function

    ''' <summary>
    ''' Each control can only be disabled here, never enabled. A control that is already disabled
    ''' stays disabled whatever the user's access level. All four use the same "NextPage" access
    ''' key, so they are granted or refused together.
    ''' </summary>
    Private Sub procSetUpButtons()
        ' GetAccessGranted is called only for a control that is still enabled, so a disabled
        ' control costs no access check.
        If gboxNewEdit.Enabled Then
            ' The access result replaces Enabled directly. A refused check turns the control off,
            ' and a granted one leaves it on.
            gboxNewEdit.Enabled = modCom.GetAccessGranted("frmEngineReportConfigurator", "NextPage", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If gboxEngineNumbers.Enabled Then
            ' The user and the vessels connection string come from the default instance of
            ' frmZALVINIA each time, not from this form's Vessel.
            gboxEngineNumbers.Enabled = modCom.GetAccessGranted("frmEngineReportConfigurator", "NextPage", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If scrEngineConfigurationBase.Enabled Then
            ' This check is the same as the two above, with the same form name, key, access level
            ' and connection string.
            scrEngineConfigurationBase.Enabled = modCom.GetAccessGranted("frmEngineReportConfigurator", "NextPage", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
        If gridEngineReportItems.Enabled Then
            ' Disabling the grid also stops the AlterNumber edits that the grid's cell-change
            ' handler stores into the report's items.
            gridEngineReportItems.Enabled = modCom.GetAccessGranted("frmEngineReportConfigurator", "NextPage", My.Forms.frmZALVINIA.ZALVINIA.User.AccessLevel, My.Forms.frmZALVINIA.ZALVINIA.VesselsConnectionString)
        End If
    End Sub

End Class
