Imports System.IO
Imports System.Net.Mail
Imports System.Windows.Forms
Imports Xunit

''' <summary>The jobs that reach outside code: the spare parts and the ports list imports from an Excel workbook,
''' synchronization files by mail, and a text translated through the translation service to replace the original.</summary>
<Collection("System")>
Public Class OutsideTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>The rows written from row 2 on to a workbook of the name, made through the Excel object, then imported
    ''' through the spare parts import, opened as the vessel options open it and filled in as the user fills it in.</summary>
    Private Sub ImportSpareParts(name As String, rows As Object()())
        Dim workbookFile As String = Path.Combine(Db.Folder, name)
        Dim excel As Object = CreateObject("Excel.Application")
        Dim book As Object = excel.Workbooks.Add()
        Dim sheet As Object = book.Worksheets(1)
        For r As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To 7
                sheet.Range("ACDEFGHI".Substring(c, 1) & (r + 2).ToString).Value = rows(r)(c)
            Next
        Next
        book.SaveAs(workbookFile)
        book.Close()
        excel.Quit()
        Using dialog As New dlgImportSpareParts(Db.Vessel)
            dialog.Show()
            For Each field As String() In {({"txtImportFile", workbookFile}), ({"txtSparePartsPage", "Arkusz1"}), ({"txtFromRow", "2"}), ({"txtToRow", (rows.Length + 1).ToString})}
                dialog.Controls.Find(field(0), True).Single().Text = field(1)
            Next
            CType(dialog.Controls.Find("cbtOK", True).Single(), Button).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SparePartsAreImportedFromAWorkbook()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Assert.Equal(1, New clsMAUnit(cs, Db.Vessel.VesselsConnectionString) With {.UnitTitle = "pcs"}.UpdateNew(False))
        Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Engine store"}.UpdateNew())
        ' The workbook as Excel makes it: number prefix (A), part number (C), title (D), language (E), code (F), location (G),
        ' unit (H) and quantity (I), a row a part; a row with no part number takes the prefix and the last number plus 10.
        ImportSpareParts("spare parts.xlsx", {New Object() {"'12.34", "12.34.05", "Fuel filter", "ENG", "FF-100", "Engine store", "pcs", 4},
                                              New Object() {"'12.34", Nothing, "Uszczelka filtra", "POL", "FG-7", "Engine store", "pcs", 10}})

        Dim filter As New clsMAComponent("12.34-5", cs, False, Db.Vessel.VesselsConnectionString, "Polish")
        Assert.Equal({"FF-100", "Fuel filter", "Fuel filter", "12.34"}, {filter.CodeNumber, filter.ComponentTitleUni, filter.ComponentTitleEng, filter.ComponentNumberOwner})
        Assert.True(filter.IsPart)
        Assert.Equal(4, filter.InStock)
        Assert.Equal("Engine store", filter.Location.LocationTitle)
        Assert.Equal("pcs", filter.Unit.UnitTitle)
        Dim gasket As New clsMAComponent("12.34-15", cs, False, Db.Vessel.VesselsConnectionString, "Polish")
        Assert.Equal({"FG-7", "Uszczelka filtra", ""}, {gasket.CodeNumber, gasket.ComponentTitleUni, gasket.ComponentTitleEng})
        Assert.Equal(10, gasket.InStock)
    End Sub

    <Fact>
    Public Sub SparePartOfATwoCharacterNumberTakesItsLastCharacter()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Assert.Equal(1, New clsMAUnit(cs, Db.Vessel.VesselsConnectionString) With {.UnitTitle = "set"}.UpdateNew(False))
        Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Pump store"}.UpdateNew())
        ' A part number of two characters, B7: its prefix is B and its number 7.
        ImportSpareParts("short spare parts.xlsx", {New Object() {"B", "B7", "Bilge pump impeller", "ENG", "BP-7", "Pump store", "set", 2}})

        Dim impeller As New clsMAComponent("B-7", cs, False, Db.Vessel.VesselsConnectionString, "Polish")
        Assert.Equal({"BP-7", "Bilge pump impeller", "B"}, {impeller.CodeNumber, impeller.ComponentTitleEng, impeller.ComponentNumberOwner})
        Assert.Equal(2, impeller.InStock)
    End Sub

    ''' <summary>The controls of a window, its own and theirs, all the way down.</summary>
    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Fact>
    Public Sub PortsImportThatFailsKeepsTheStoredPorts()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim cs As String = Db.System.VesselsConnectionString
        Dim stored = Function() New clsPortList(cs).Select(Function(p) p.PortNameCommon & " " & p.PrefixCommon).ToArray()
        Assert.Equal(1, New clsPort(cs) With {.PortNameCommon = "Gdansk", .PortCountryCommon = "Poland", .PrefixCommon = "PLGDN"}.UpdateNew())
        Assert.Equal(1, New clsPort(cs) With {.PortNameCommon = "Rotterdam", .PortCountryCommon = "Netherlands", .PrefixCommon = "NLRTM"}.UpdateNew())
        Dim before As String() = stored()
        Try
            ' A workbook made through the Excel object without a PORTS sheet, then one whose PORTS sheet has two ports of
            ' the same code: name (A), country (B), code (C) and EU flag (D), a row a port; the second row is refused.
            For Each workbook As String() In {({"no ports sheet.xls", "Arkusz1"}), ({"ports.xls", "PORTS"})}
                Dim workbookFile As String = Path.Combine(Db.Folder, workbook(0))
                Dim excel As Object = CreateObject("Excel.Application")
                Dim book As Object = excel.Workbooks.Add()
                Dim sheet As Object = book.Worksheets(1)
                sheet.Name = workbook(1)
                For Each row As String() In {({"1", "Hamburg", "Germany", "DEHAM", "Y"}), ({"2", "Hamburg Waltershof", "Germany", "DEHAM", "Y"})}
                    For c As Integer = 1 To 4
                        sheet.Range("ABCD".Substring(c - 1, 1) & row(0)).Value = row(c)
                    Next
                Next
                book.SaveAs(workbookFile)
                book.Close()
                excel.Quit()

                ' Common managers > Ports as the main window opens it; Import answered Yes and the workbook picked.
                Db.System.ManageFrame("Open", "PortsManager", 2, "View")
                If Db.System.Frames("PortsManager").ItemSelectedKeys.Count = 0 Then Db.System.Frames("PortsManager").ItemSelectedKeys.Add("lstPorts", New clsItemSelectedKey("lstPorts", "", False))
                Using manager As New frmPortsManager(cs), user As New Timer With {.Interval = 100}
                    manager.Show()
                    AddHandler user.Tick, Sub()
                                              For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f IsNot manager).ToArray()
                                                  If form.GetType().Name.EndsWith("MessageBoxForm") Then
                                                      CType(form.AcceptButton, Button).PerformClick()
                                                  ElseIf AllControls(form).OfType(Of Button).Any(Function(b) b.Text = "Open") Then
                                                      ' The file dialog: the file's name typed in its name box, then its Open button.
                                                      AllControls(form).OfType(Of ComboBox).Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = workbookFile
                                                      AllControls(form).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                                  End If
                                              Next
                                          End Sub
                    TestDatabases.KeepMessageBoxes = True
                    user.Start()
                    Try
                        CType(manager.Controls.Find("cbtImportPorts", True).Single(), DevExpress.XtraEditors.SimpleButton).PerformClick()
                    Finally
                        TestDatabases.KeepMessageBoxes = False
                    End Try
                    manager.Close()
                End Using
                ' The import failed, and the ports stored before it are all there still.
                Assert.Equal(before, stored())
            Next
        Finally
            Db.Run("IXNOVO", "DELETE FROM Ports WHERE Prefix IN ('PLGDN', 'NLRTM', 'DEHAM')")
        End Try
    End Sub

    <Fact>
    Public Sub SynchronizationFilesGoAndComeByMail()
        ' The mail servers that the vessel's settings name, as the start command starts them: SMTP and POP3 on this machine,
        ' one mailbox for every address.
        Dim servers As String() = Db.StartServers("mail-server.sh").Split({" "c, vbLf(0)}, StringSplitOptions.RemoveEmptyEntries)
        Dim log As String = Path.Combine(Db.Folder, "mail-server", "exim", "log", "mainlog")
        Dim delivered = Function(count As Integer) Threading.SpinWait.SpinUntil(Function() File.Exists(log) AndAlso File.ReadAllText(log).Split({" => vessel "}, StringSplitOptions.None).Length > count, 10000)
        Dim side As String = Db.System.DBSystem
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Try
            Assert.Equal(2, servers.Length)
            ' The program sends with STARTTLS: its user trusts the mail server's certificate, as the start command makes it.
            Using certSync As Process = Process.Start(New ProcessStartInfo("cert-sync", "--quiet --user """ & Path.Combine(Db.Folder, "mail-server", "tls.pem") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                certSync.StandardOutput.ReadToEnd()
                certSync.WaitForExit()
                Assert.Equal(0, certSync.ExitCode)
            End Using
            ' The ship: a change packed into its next synchronization file, which the ship's user mails to the office as the
            ' program asks (from a ship it sends nothing itself).
            Db.System.DBSystem = "Ship"
            Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Bosun store"}.UpdateNew())
            Dim ship As New clsSynchronizer(Db.Vessel, Db.Vessel.VesselsConnectionString, Db.System.Notifications, New ArrayList())
            Assert.Equal(1, ship.GenerateExportFile())
            Assert.Equal("VSL001-00001.vuz", ship.SyncFileNameCompressed)
            Using mail As New MailMessage(Db.Vessel.VesselMailAddress, Db.Vessel.VoyagerMailAddress, "Training Vessel", "")
                mail.Attachments.Add(New Attachment(ship.SyncExportFilePath & ship.SyncFileNameCompressed))
                Call New SmtpClient(Db.Vessel.VoyagerSMTPServer, 25).Send(mail)
            End Using
            Assert.True(delivered(1))

            ' The office: a change of its own, and Synchronize pressed in the vessel's synchronization dialog, opened as the
            ' Synchronization menu opens it. It mails its own file to the vessel, then fetches the ship's file from its mailbox.
            Db.System.DBSystem = "Office"
            Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
            Assert.Equal(1, New clsMALocation(cs) With {.LocationTitle = "Office store"}.UpdateNew())
            Using dialog As New dlgSynchronizer With {.flagAutosynchronization = False, .VesselsConnectionString = Db.System.VesselsConnectionString}
                dialog.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
                dialog.Show()
                CType(dialog.Controls.Find("cbtSynchronize", True).Single(), Button).PerformClick()
                Assert.Equal("VSL001-00001.ouz", dialog.Synchronizer.SyncFileNameCompressed)
                Assert.StartsWith("Export information sent", dialog.Controls.Find("lblDescriptionExportSending", True).Single().Text)
                Assert.True(delivered(2))
                ' The office's mail, the second to arrive, went encrypted: the server logs its TLS version and cipher.
                Assert.Contains(" X=TLS", File.ReadAllLines(log).Where(Function(line) line.Contains(" <= ")).ElementAt(1))
                Assert.True(dialog.Synchronizer.ImportFiles(ship.SyncFileNameCompressed))
                Assert.Equal(File.ReadAllBytes(ship.SyncExportFilePath & ship.SyncFileNameCompressed),
                             File.ReadAllBytes(dialog.Synchronizer.SyncImportFilePath & ship.SyncFileNameCompressed))
            End Using
        Finally
            Db.System.DBSystem = side
            For Each id As String In servers
                Process.GetProcessById(CInt(id)).Kill()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TranslationReplacesTheTextAfterASeparatorWasTickedForAppend()
        ' The translation service's stand-in (stubs/Translator, which answers with the text itself) on this machine, and
        ' the program pointed at it.
        Dim repository As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(repository, "stubs", "Translator", "Translator.csproj"))
            repository = Path.GetDirectoryName(repository.TrimEnd("/"c))
        Loop
        Dim service As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(repository, "stubs", "Translator", "bin", "Debug", "net48", "Translator.exe") & """ 5081") With {.UseShellExecute = False})
        Environment.SetEnvironmentVariable("IXNOVO_TRANSLATOR_URL", "http://127.0.0.1:5081/translate_a/single")
        Try
            Assert.True(TestDatabases.Answers("127.0.0.1", 5081))
            ' A job's description translated as its dialog's translate button opens the translator: the separator ticked
            ' under "Append before text", then "Replace" picked, which disables the box with its tick, and Translate.
            Db.System.TranslationResult = ""
            Using dialog As New dlgTranslator("Wymiana filtra paliwa", "Append")
                dialog.Show()
                Dim location As DevExpress.XtraEditors.ComboBoxEdit = dialog.Controls.Find("cmbTranslationTextLocation", True).Single()
                location.SelectedIndex = location.Properties.Items.IndexOf("Append before text")
                CType(dialog.Controls.Find("chkEncloseSeparatorLine", True).Single(), DevExpress.XtraEditors.CheckEdit).Checked = True
                location.SelectedIndex = location.Properties.Items.IndexOf("Replace")
                CType(dialog.Controls.Find("cbtTranslate", True).Single(), Button).PerformClick()
            End Using
            ' The translation alone replaces the text.
            Assert.True(Db.System.IsTranslated)
            Assert.Equal("Wymiana filtra paliwa", Db.System.TranslationResult)
        Finally
            service.Kill()
            service.WaitForExit()
        End Try
    End Sub
End Class
