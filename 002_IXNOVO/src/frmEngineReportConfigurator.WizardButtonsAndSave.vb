' Handles the engine report wizard's Cancel, Finish and Help buttons and exports the engine report
' configuration to a compressed file. Finish asks for confirmation, saves EngineReport through its
' Update call, and closes the form only when that call returns 1, setting flagCanClose to match
' the outcome. Help chooses between an in-app viewer and the external browser, and between an
' on-line and a local location, using settings held on frmZALVINIA.ZALVINIA. The export reads two
' lists through clsEREngineListExpImp and clsEREngineDetailListExpImp and writes them as
' marker-delimited records, after a database version value, through a BinaryWriter layered over a
' GZipStream over a FileStream.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Scrolling
Imports DevExpress.XtraGrid.Views.Base
Imports System.ComponentModel
Partial Public Class frmEngineReportConfigurator
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Closes the form without saving; flagCanClose is not touched here, so it keeps whatever value
    ''' it already held.
    ''' </summary>
    Private Sub wizEngineReport_CancelClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles wizEngineReport.CancelClick

        Me.Close()

    End Sub

    ''' <summary>
    ''' Saving happens only after the user confirms, and the form closes only when the save reports
    ''' success.
    ''' </summary>
    Private Sub wizEngineReport_FinishClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles wizEngineReport.FinishClick
        Dim AnswerInt As Integer
        Dim Succesfull As Integer

        ' The Integer result is compared against DialogResult.Yes; any other answer leaves the
        ' wizard open with nothing saved.
        AnswerInt = XtraMessageBox.Show("Save changes in Engine Report?", "Info", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If AnswerInt = DialogResult.Yes Then
            Succesfull = EngineReport.Update
            ' Only a return of exactly 1 counts as success; zero, negative or any other value is
            ' reported as a failed save and the form stays open.
            If Succesfull = 1 Then
                XtraMessageBox.Show("Engine Report succesfully saved", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The flag is raised before Close so it already holds True while the form is
                ' closing.
                flagCanClose = True
                Me.Close()
            Else
                XtraMessageBox.Show("Engine Report NOT succesfully saved", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Resets the flag to False so a failed save cannot leave an earlier True value
                ' behind.
                flagCanClose = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Looks up the same help page for both languages but reaches it through different routes
    ''' depending on the viewer and location settings.
    ''' </summary>
    Private Sub wizEngineReport_HelpClick(ByVal sender As Object, ByVal e As DevExpress.XtraWizard.WizardButtonClickEventArgs) Handles wizEngineReport.HelpClick

        ' "Help viewer" opens frmHelp inside the application, and "Web browser" passes a path to
        ' the shell through Process.Start; any other value does nothing.
        Select Case frmZALVINIA.ZALVINIA.HelpFilesViewer
            Case "Help viewer"

                ' ManageFrame is asked for permission before a new frmHelp is created; when it
                ' returns False the user only gets the "Can't open more windows" message.
                If frmZALVINIA.ZALVINIA.ManageFrame("Open", "Help", 1, "View") Then
                    Dim frmHelp As New frmHelp

                    ' Both directories are passed to frmHelp whatever the location setting, so the
                    ' form has either one available.
                    frmHelp.HelpDirectoryOnLine = "http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/"
                    frmHelp.HelpDirectoryLocal = frmZALVINIA.ZALVINIA.HelpDirectoryLocal

                    Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                        Case "On-line"
                            ' When on-line help is configured but the connection test fails, the
                            ' viewer falls back to the local server while still receiving the same
                            ' help file name.
                            If frmZALVINIA.ZALVINIA.TestInternetConnection = False Then
                                frmHelp.HelpFilesLocation = "Local server"
                            Else
                                frmHelp.HelpFilesLocation = "On-line"
                            End If
                            ' Only "English" and "Polish" select a file; for any other
                            ' HelpLanguage value HelpFile is left unset when the form is shown.
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage

                                Case "English"
                                    frmHelp.HelpFile = "9350_EngineReportConfigurator.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "9350_EngineReportConfiguratorPOL.html"
                            End Select
                        Case "Local server"
                            frmHelp.HelpFilesLocation = "Local server"
                            Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                                Case "English"
                                    frmHelp.HelpFile = "9350_EngineReportConfigurator.html"
                                Case "Polish"
                                    frmHelp.HelpFile = "9350_EngineReportConfiguratorPOL.html"
                            End Select
                    End Select

                    frmHelp.Show()
                Else
                    XtraMessageBox.Show("Can't open more windows.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Case "Web browser"
                ' Unlike the viewer branch, the browser branch makes no connection test, so
                ' on-line help is opened even without a connection.
                Select Case frmZALVINIA.ZALVINIA.HelpFilesLocation
                    Case "On-line"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"

                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9350_EngineReportConfigurator.html")

                            Case "Polish"
                                Process.Start("http://www." + frmZALVINIA.ZALVINIA.HelpDirectoryOnLine + "/9350_EngineReportConfiguratorPOL.html")
                        End Select

                    Case "Local server"
                        Select Case frmZALVINIA.ZALVINIA.HelpLanguage
                            Case "English"

                                ' HelpDirectoryLocal is joined directly to the file name, so it
                                ' must already end with a path separator.
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9350_EngineReportConfigurator.html")

                            Case "Polish"
                                Process.Start(frmZALVINIA.ZALVINIA.HelpDirectoryLocal + "9350_EngineReportConfiguratorPOL.html")
                        End Select
                End Select
        End Select


    End Sub

    ''' <summary>
    ''' Writes every engine and engine detail row from the vessel database into a single
    ''' gzip-compressed binary file chosen by the user.
    ''' </summary>
    Private Sub cbtSaveERConfiguration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbtSaveERConfiguration.Click
        Dim SaveFileName As String
        Dim Index As Integer
        Dim EREngineListExpImp As clsEREngineListExpImp
        Dim EREngineDetailListExpImp As clsEREngineDetailListExpImp
        Dim PathFileName As String
        Dim FileStream As System.IO.FileStream = Nothing


        ' Starts empty so a cancelled dialog leaves it "" and the export stops before any file or
        ' list object is created.
        SaveFileName = ""

        dlgSaveConfiguration.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

        If dlgSaveConfiguration.ShowDialog = DialogResult.OK Then
            SaveFileName = dlgSaveConfiguration.FileName
        End If

        'test if file name was entered
        If SaveFileName = "" Then Exit Sub

        PathFileName = SaveFileName

        ' Both lists are built from the vessel's database and vessels connection strings; their
        ' Count and Item members supply every row written below.
        EREngineListExpImp = New clsEREngineListExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)
        EREngineDetailListExpImp = New clsEREngineDetailListExpImp(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString)

        Try
            ' FileMode.Create overwrites an existing file of the same name, truncating it first.
            FileStream = New System.IO.FileStream(PathFileName, System.IO.FileMode.Create)
            ' Every write goes from the BinaryWriter through the GZipStream to the FileStream, so
            ' the version header is compressed along with the records.
            Dim GZipStream As New System.IO.Compression.GZipStream(FileStream, System.IO.Compression.CompressionMode.Compress)
            ' The DBVersion value is written first, ahead of all records. Each value uses the
            ' BinaryWriter overload that matches its property type, so a reader must read fields
            ' back in exactly this order and with the same types.
            Dim binWriter As New System.IO.BinaryWriter(GZipStream)

            'write version of VesselDB
            binWriter.Write(Vessel.VesselStatus.DBVersion)

            'ER Engine
            For Index = 0 To EREngineListExpImp.Count - 1

                ' Each record opens with two Chr(135) plus the list name, then a Chr(135) Chr(134)
                ' "N" entry. Every field follows as a Chr(134) Chr(134) name string and then its
                ' value. BinaryWriter length-prefixes each string, so each marker and name is its
                ' own length-prefixed entry.
                binWriter.Write(Chr(135) & Chr(135) & "EREngines")

                binWriter.Write(Chr(135) & Chr(134) & "N")

                binWriter.Write(Chr(134) & Chr(134) & "ItemStamp")
                binWriter.Write(EREngineListExpImp.Item(Index).ItemStamp)

                binWriter.Write(Chr(134) & Chr(134) & "IsFlyWheelBearing")
                binWriter.Write(EREngineListExpImp.Item(Index).IsFlyWheelBearing)

                binWriter.Write(Chr(134) & Chr(134) & "EngineName")
                binWriter.Write(EREngineListExpImp.Item(Index).EngineName)

                binWriter.Write(Chr(134) & Chr(134) & "EngineType")
                binWriter.Write(EREngineListExpImp.Item(Index).EngineType)

                binWriter.Write(Chr(134) & Chr(134) & "ComponentNumber")
                binWriter.Write(EREngineListExpImp.Item(Index).ComponentNumber)

                binWriter.Write(Chr(134) & Chr(134) & "EngineCylinderCountType")
                binWriter.Write(EREngineListExpImp.Item(Index).EngineCylinderCountType)

                binWriter.Write(Chr(134) & Chr(134) & "NumberBlocks")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberBlocks)

                binWriter.Write(Chr(134) & Chr(134) & "NumberCylinderCovers")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberCylinderCovers)

                binWriter.Write(Chr(134) & Chr(134) & "NumberCylinderLiners")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberCylinderLiners)

                binWriter.Write(Chr(134) & Chr(134) & "NumberInjectionValves")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberInjectionValves)

                binWriter.Write(Chr(134) & Chr(134) & "NumberInjectionValvesPerCyl")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberInjectionValvesPerCyl)

                binWriter.Write(Chr(134) & Chr(134) & "NumberPistonCranks")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberPistonCranks)

                binWriter.Write(Chr(134) & Chr(134) & "NumberCrossHeadBearings")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberCrossHeadBearings)

                binWriter.Write(Chr(134) & Chr(134) & "NumberCrankPinBearings")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberCrankPinBearings)

                binWriter.Write(Chr(134) & Chr(134) & "NumberMainBearings")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberMainBearings)

                binWriter.Write(Chr(134) & Chr(134) & "NumberFuelPumps")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberFuelPumps)

                binWriter.Write(Chr(134) & Chr(134) & "NumberTurbochargers")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberTurbochargers)

                binWriter.Write(Chr(134) & Chr(134) & "NumberAirCoolers")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberAirCoolers)

                binWriter.Write(Chr(134) & Chr(134) & "NumberExhaustValves")
                binWriter.Write(EREngineListExpImp.Item(Index).NumberExhaustValves)

                ' Three Chr(135) close one engine record; with two engines the stream holds two
                ' such closed groups before the detail records begin.
                binWriter.Write(Chr(135) & Chr(135) & Chr(135))

            Next

            ' Detail records follow all engine records. With 2 engines and 3 detail items the
            ' stream holds the version, 2 EREngines records, 3 EREngineItems records and the end
            ' marker. With both lists empty, only the version and end marker are written.
            For Index = 0 To EREngineDetailListExpImp.Count - 1

                ' Uses the same marker layout as the engine records, but with the EREngineItems
                ' name and its own field set and order.
                binWriter.Write(Chr(135) & Chr(135) & "EREngineItems")

                binWriter.Write(Chr(135) & Chr(134) & "N")

                binWriter.Write(Chr(134) & Chr(134) & "ItemStamp")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).ItemStamp)

                binWriter.Write(Chr(134) & Chr(134) & "IsCommon")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).IsCommon)

                binWriter.Write(Chr(134) & Chr(134) & "ComponentNumber")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).ComponentNumber)

                binWriter.Write(Chr(134) & Chr(134) & "JobNumber")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).JobNumber)

                binWriter.Write(Chr(134) & Chr(134) & "ItemCode")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).ItemCode)

                binWriter.Write(Chr(134) & Chr(134) & "EngineName")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).EngineName)

                binWriter.Write(Chr(134) & Chr(134) & "EngineBlockNumber")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).EngineBlockNumber)

                binWriter.Write(Chr(134) & Chr(134) & "ArrowDirection")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).ArrowDirection)

                binWriter.Write(Chr(134) & Chr(134) & "X")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).X)

                binWriter.Write(Chr(134) & Chr(134) & "Y")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).Y)

                binWriter.Write(Chr(134) & Chr(134) & "AlterNumber")
                binWriter.Write(EREngineDetailListExpImp.Item(Index).AlterNumber)

                ' Closes a detail record. After the last one, a four-Chr(135) entry ends the file,
                ' and closing the BinaryWriter then closes the GZipStream and FileStream beneath
                ' it, completing the compressed data.
                binWriter.Write(Chr(135) & Chr(135) & Chr(135))

            Next

            'make end of file
            binWriter.Write(Chr(135) & Chr(135) & Chr(135) & Chr(135))

            'Close the writer and the file.
            binWriter.Close()

            ' Reached only when every write and the final close succeeded.
            XtraMessageBox.Show("Engine Report configuration data successfully exported.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any exception from creating the file, writing or closing arrives here; FileStream is
            ' Nothing only when its own constructor failed.
            If FileStream IsNot Nothing Then
                Try
                    ' A failure during this close is swallowed so the original exception's message
                    ' is still the one shown.
                    FileStream.Close()
                Catch
                End Try
            End If
            ' The user sees only the exception message, and whatever part of the file was already
            ' written stays on disk.
            XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
