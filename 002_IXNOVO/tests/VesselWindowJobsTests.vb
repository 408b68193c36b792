Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>Jobs of the vessel window: a new daily report's users, a new element's fuel consumption table, its engines'
''' columns from the options, a fuel delivery picked, one edited and deleted in an element, an element's DWT carried at
''' drafts above and below the hydrostatic table, its DWT carried check without cargo on board, the hydrostatic table exported
''' and imported again saying that a row of it was lost, an element's port cleared, a fuel consumption's comment edited
''' with its quantity kept, an element's stoppage saved only with its description, a completed report's header made for
''' editing, the operating report printed from its preview, its cargoes of a report number range and an owner voyage
''' range together, its ports from a report number on, the MRV logs exported, the MRV events log's last event of its
''' month, its events saved in the
''' workbooks that its table and events list exports pick, its month without reports and its check of the distance
''' between positions across the date line and along a parallel, and the ETS report's emission rows, its preview in
''' front and exported whole; the fuels and oils operations' selection report previewed and printed; the automation list
''' printed from its preview with its lines whole; the CII passage's distance cleared; the daily reports calendar of a
''' vessel without reports opened; a voyage edited keeping its hours, and one deleted no longer listed; Update with no
''' report picked closing its wait screen; and a report picked showing its date in the status bar as
''' year-month-day.</summary>
<Collection("System")>
Public Class VesselWindowJobsTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
    End Sub

    <Fact>
    Public Sub NewDailyReportTakesTheUsersPicked()
        ' A master, chief engineer and chief officer, saved as the users manager saves them.
        For Each position As String In {"Kapitan", "Starszy Mechanik", "Starszy Oficer"}
            Assert.Equal(1, New clsUser(Db.System.VesselsConnectionString) With {.FirstName = "Jan", .LastName = position, .Position = position}.UpdateNew())
        Next
        ' Opened as Daily reports > vessel opens it (its frame may stay from another test's window); Edit, New > Daily report.
        Dim frame As String = "DR" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        For Each key As String In {"dbgDocuments", "dbgDeliveries", "dbgStoppages"}
            Db.System.Frames(frame).ItemSelectedKeys(key) = New clsItemSelectedKey(key, "", False)
        Next
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using window As New frmVessel
            window.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            window.Show()
            For Each item As String In {"mnuEdit", "mnuNewDR"}
                CType(GetType(frmVessel).GetProperty(item, flags).GetValue(window), ToolStripMenuItem).PerformClick()
            Next
            ' Each name picked from its list is in the label that Update saves.
            For Each pair As String() In {({"cmbMAName", "lblMasterName"}), ({"cmbCEName", "lblCEName"}), ({"cmbCOName", "lblCOName"})}
                Dim names As ComboBox = window.Controls.Find(pair(0), True).Single()
                names.SelectedIndex = 0
                Assert.Equal(names.Text, window.Controls.Find(pair(1), True).Single().Text)
            Next
            Assert.Equal("Kapitan Jan", window.Controls.Find("lblMasterName", True).Single().Text)
            GetType(frmVessel).GetMethod("funUnloadGraphicLayer", flags).Invoke(window, Nothing)
        End Using
    End Sub

    ''' <summary>The text that a report's preview shows, then its Print... answered with OK and the preview closed.</summary>
    Private Shared Function PrintFromPreview(preview As Form) As String
        Dim shown As String = AllControls(preview).OfType(Of TextBox).Single().Text
        Using answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text = "Print").ToList().ForEach(Sub(f) CType(f.AcceptButton, Button).PerformClick())
            answer.Start()
            AllControls(preview).OfType(Of Button).Single(Function(b) b.Text = "Print...").PerformClick()
        End Using
        preview.Close()
        Return shown
    End Function

    ''' <summary>The controls of a window, its own and theirs, all the way down.</summary>
    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Fact>
    Public Sub OperatingReportIsPrintedAndPrintedToAFileFromItsPreview()
        ' The ship's printer as the start starts it (print-server.sh): a CUPS server on this machine whose default queue
        ' writes each job as a PDF file in the folder "print".
        Dim server As Integer = CInt(Db.StartServers("print-server.sh"))
        Dim printed As String = Path.Combine(Db.Folder, "print")
        Dim printFile As String = Path.Combine(Db.Folder, "Export", "operating report.prn")
        Try
            Using dialog As New dlgDROperatingReport With {.flgVesselItemStamp = Db.Vessel.ItemStamp}
                dialog.Show()
                CType(dialog.Controls.Find("cbtShowReport", True).Single(), SimpleButton).PerformClick()
                Dim preview As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "repOperatingReport")
                Dim print As Button = AllControls(preview).OfType(Of Button).Single(Function(b) b.Text = "Print...")
                ' The print dialog is answered with OK, the second time with Print to file ticked, and the file dialog
                ' that follows with the file's name.
                For Each toFile As Boolean In {False, True}
                    Using timer As New Timer With {.Interval = 100}
                        AddHandler timer.Tick, Sub()
                                                   For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                                       If form.Text = "Print" Then
                                                           AllControls(form).OfType(Of CheckBox).Single(Function(c) c.Text = "Print to fil&e").Checked = toFile
                                                       ElseIf form.Text = "Save As" Then
                                                           AllControls(form).OfType(Of ComboBox).Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = printFile
                                                       Else
                                                           Continue For
                                                       End If
                                                       CType(form.AcceptButton, Button).PerformClick()
                                                   Next
                                               End Sub
                        timer.Start()
                        print.PerformClick()
                    End Using
                Next
                preview.Close()
            End Using
            Assert.StartsWith("%!PS", File.ReadAllText(printFile))
            Assert.True(Threading.SpinWait.SpinUntil(Function() Directory.GetFiles(printed, "*.pdf").Length > 0, 30000))
        Finally
            Process.GetProcessById(server).Kill()
        End Try
    End Sub

    <Fact>
    Public Sub OperatingReportTakesTheCargoesOfBothItsRanges()
        ' Loadings in Gdynia on one owner voyage: cement on report 0901, steel on report 0902.
        Try
            For Each loading As String() In {({"OR-1", "VSL001/0901/2011", "Cement", "100"}), ({"OR-2", "VSL001/0902/2011", "Steel", "40"})}
                Db.Run("VSL001", "INSERT INTO DRCargoOperation (ItemStamp, DRNumber, OwnerVoyageNumber, OperationDate, OperationKind, CargoName, CargoUnit, Quantity, OperationPlace, IsDeleted) " &
                    "VALUES (@ItemStamp, @DRNumber, 'OV-0901', '2011-03-01 12:00:00.000', 'L', @CargoName, 't', CAST(@Quantity AS REAL), 'Gdynia', 0)",
                    "@ItemStamp", loading(0), "@DRNumber", loading(1), "@CargoName", loading(2), "@Quantity", loading(3))
            Next
            ' As the operating report makes a port's loadings for report 0901 and the owner voyage OV-0901.
            Dim port As New clsOperatingReportItem("Gdynia", "L", #3/1/2011#, #3/1/2011#, "VSL001/0901/2011", "VSL001/0901/2011", "OV-0901", "OV-0901", "", "", False, Db.Vessel.DatabaseConnectionString)
            Assert.Equal({"Cement", "Steel"}, port.CargosCollection.Keys)
            Assert.Equal(40.0F, port.CargosCollection("Steel").Quantity)
        Finally
            Db.Run("VSL001", "DELETE FROM DRCargoOperation WHERE ItemStamp LIKE 'OR-%'")
        End Try
    End Sub

    <Fact>
    Public Sub OperatingReportFromAReportNumberListsThePortsOfThatReportAndTheLaterOnes()
        ' Three reports one after another, a port element on each: Gdynia, then Gdansk, then Szczecin.
        Try
            For Each report As String() In {({"OR-P1", "VSL001/0910/2011", "2011-05-02", "Gdynia"}), ({"OR-P2", "VSL001/0911/2011", "2011-05-03", "Gdansk"}),
                                            ({"OR-P3", "VSL001/0912/2011", "2011-05-04", "Szczecin"})}
                Db.Run("VSL001", "INSERT INTO DRHeaders (ItemStamp, Number, DateDRBegin, DateDREnd, HourFrom, HourTo, IsDeleted) " &
                    "VALUES (@ItemStamp, @Number, @Date, @Date, '12:00', '12:00', 0)", "@ItemStamp", report(0), "@Number", report(1), "@Date", report(2) & " 00:00:00.000")
                Db.Run("VSL001", "INSERT INTO DRItems (ItemStamp, OwnerNumber, Type, PortName, DateEnd, IsDeleted) VALUES (@ItemStamp, @Number, 'Port', @PortName, @Date, 0)",
                    "@ItemStamp", report(0) & "-I", "@Number", report(1), "@PortName", report(3), "@Date", report(2) & " 00:00:00.000")
            Next
            ' Statistic > Operating report, Daily reports ticked and the second report's number picked in From, To left empty.
            Using dialog As New dlgDROperatingReport With {.flgVesselItemStamp = Db.Vessel.ItemStamp}
                dialog.Show()
                CType(dialog.Controls.Find("chkACDRNumbers", True).Single(), CheckEdit).Checked = True
                CType(dialog.Controls.Find("cmbFromDRNumber", True).Single(), ComboBoxEdit).SelectedItem = "VSL001/0911/2011"
                Dim ports As List(Of String) = CType(dialog.Controls.Find("lstchkExportPorts", True).Single(), CheckedListBoxControl).Items.
                    Cast(Of Object).Select(Function(p) p.ToString()).ToList()
                Assert.Contains("Gdansk", ports)
                Assert.Contains("Szczecin", ports)
                Assert.DoesNotContain("Gdynia", ports)
            End Using
        Finally
            Db.Run("VSL001", "DELETE FROM DRItems WHERE ItemStamp LIKE 'OR-P%'")
            Db.Run("VSL001", "DELETE FROM DRHeaders WHERE ItemStamp LIKE 'OR-P%'")
        End Try
    End Sub

    <Fact>
    Public Sub AutomationListIsPrintedWithItsLinesWhole()
        ' Components manager > Reports > Automation report, Print automation list for filt. jobs, and in its preview Print...
        ' answered with OK, on the printer of print-server.sh. The list's header line (91 characters) is longer than a line
        ' of the page.
        Dim shown As String = Nothing
        Dim printed As String = Db.PrintedText(Sub()
                                                   Db.System.ManageFrame("Open", "AUTOMA" & Db.Vessel.ItemStamp, 1, "View")
                                                   Db.System.Frames("AUTOMA" & Db.Vessel.ItemStamp).ItemSelectedKeys("gridJobs") = New clsItemSelectedKey("gridJobs", "", False)
                                                   Using report As New frmAutomationReport(Db.Vessel)
                                                       report.Show()
                                                       CType(report.Controls.Find("cbtPrintReport", True).Single(), SimpleButton).PerformClick()
                                                       shown = PrintFromPreview(Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Automation report"))
                                                   End Using
                                               End Sub)
        ' Read back as text, it holds every character that the preview shows.
        Assert.Equal(TestDatabases.Solid(shown), printed)
    End Sub

    <Fact>
    Public Sub NewElementFuelTableDrawsItsRowNames()
        ' A sea passage element of a new report, its panel made and filled as the vessel window makes it.
        Dim item As New clsDRItem(New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString), "Sea")
        Using form As New Form With {.Width = 1300, .Height = 900}
            Dim panel As New ctrlDRItem(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselIMONo, item, False, form)
            panel.RefreshData(item, False)
            form.Controls.Add(panel)
            form.Show()
            Application.DoEvents()
            ' The first row's name is drawn in its cell: dark text on the cell's light ground.
            Dim table As DataGridView = form.Controls.Find("dbgItemFuelConsumption", True).Single()
            Assert.Equal("Run hours", table.Rows(0).Cells(0).Value)
            Dim cell As Drawing.Rectangle = table.GetCellDisplayRectangle(0, 0, False)
            Using picture As New Drawing.Bitmap(table.Width, table.Height)
                table.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, table.Size))
                Dim drawn As Boolean = Enumerable.Range(0, (cell.Width - 1) * (cell.Height - 1)).Any(Function(i) picture.GetPixel(cell.X + i Mod (cell.Width - 1), cell.Y + i \ (cell.Width - 1)).GetBrightness() < 0.4)
                Assert.True(drawn, "Run hours not drawn in " & cell.ToString())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OptionsEngineCountsGiveANewElementItsFuelFigures()
        ' Managers > Options as the vessel window opens it: two main and two auxiliary engines, MDO burnt by both, Update.
        Assert.True(Db.System.ManageFrame("Open", Db.Vessel.VesselIMONo & "VesselOptions", 1, "View"))
        Using dialog As New dlgVesselOptions(Db.Vessel.ItemStamp) With {.flagOpenFrom = "DailyReportWindow"}
            dialog.Show()
            For Each name As String In {"cmbMENumber", "cmbAENumber"}
                CType(dialog.Controls.Find(name, True).Single(), ComboBoxEdit).SelectedIndex = 2
            Next
            Dim fuels As DataGridView = dialog.Controls.Find("dbgFuelMatrix", True).Single()
            Dim mdo As DataGridViewRow = fuels.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("FuelName").Value) = "MDO")
            mdo.Cells("MERefers").Value = True
            mdo.Cells("AERefers").Value = True
            CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
        End Using
        Assert.Equal(2, New clsEngineDevices(Db.Vessel.DatabaseConnectionString).MEnginesNumber)
        ' A new sea passage element takes the figures of MDO for each engine.
        Dim item As New clsDRItem(New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString), "Sea")
        Using form As New Form
            Dim panel As New ctrlDRItem(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselIMONo, item, False, form)
            panel.RefreshData(item, False)
            Dim table As DataGridView = panel.Controls.Find("dbgItemFuelConsumption", True).Single()
            Assert.Equal({"ME1", "ME2", "AE1", "AE2"}, {"ME1", "ME2", "ME3", "AE1", "AE2", "AE3"}.Where(Function(c) table.Columns(c).Visible))
            Dim row As DataGridViewRow = table.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "MDO")
            Assert.Equal({FormatNumber(0, 1), FormatNumber(0, 1)}, {row.Cells("ME2").Value, row.Cells("AE2").Value})
        End Using
    End Sub

    <Fact>
    Public Sub MRVLogExportWritesTheBunkeringLogOnTheDesktop()
        ' A bunker delivered today, as the fuels operations save it; the user's desktop, as the start makes it.
        Dim delivery As New clsDRFuelOperation(Db.Vessel.DatabaseConnectionString) With {.OperationDate = Date.Today, .OperationKind = "D", .FuelName = "MGO", .Quantity = 25000, .DeliveryNote = "BDN-7"}
        Assert.Equal(1, delivery.UpdateNew())
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Directory.CreateDirectory(desktop)
        Using dialog As New dlgMRVReport(Db.Vessel)
            dialog.Show()
            CType(dialog.Controls.Find("cbtExportLogExtract", True).Single(), SimpleButton).PerformClick()
        End Using
        Dim log As String = Directory.GetFiles(desktop, "*_" & Db.Vessel.VesselPrefix & "_br.csv").Single()
        Assert.Equal({"BDN_Number,Bunker_Delivery_Date,IMO,Fuel_Type,Mass", "BDN-7," & Date.Today.ToShortDateString() & "," & Db.Vessel.VesselIMONo & ",MGO,25.000"},
                     File.ReadAllLines(log).Select(Function(line) line.Trim(""""c)))
    End Sub

    ''' <summary>A daily report of one day on hire, 00:00 to 23:59, ending at the position given, with one sea element, or
    ''' two split at noon, of the distances given; saved as the vessel window saves it, the engineering report's rows with
    ''' it. Its number goes to the list, for RemoveReports.</summary>
    Private Sub AddSeaReport(numbers As List(Of String), day As Date, finalLat As String, finalLon As String, ParamArray distances As Single())
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString) With {
            .DateDRBegin = day, .DateDREnd = day, .HourFrom = "00:00", .HourTo = "23:59", .Status = "On hire", .FinalLat = finalLat, .FinalLon = finalLon}
        Assert.Equal(1, header.UpdateNew())
        numbers.Add(header.Number)
        For n As Integer = 0 To distances.Length - 1
            Dim element As New clsDRItem(header, "Sea") With {.HourBegin = If(n = 0, "00:00", "12:00"), .HourEnd = If(n = distances.Length - 1, "23:59", "12:00"), .Distance = distances(n)}
            Assert.Equal(1, element.UpdateNew())
            Assert.Equal(1, New cls_EngineeringReportDetailItem(element, header.Status).UpdateNew())
        Next
    End Sub

    ''' <summary>Takes the reports of the numbers away again, so that the other tests' jobs (the MRV logs' dates) see none
    ''' of them.</summary>
    Private Sub RemoveReports(numbers As List(Of String))
        For Each number As String In numbers
            For Each table As String In {"ERDetailItems WHERE ERD_DRNumber", "DRItems WHERE OwnerNumber", "DRHeaders WHERE Number"}
                Db.Run("VSL001", "DELETE FROM " & table & "=@Number", "@Number", number)
            Next
        Next
    End Sub

    <Fact>
    Public Sub MRVEventsLogListsTheLastEventOfItsMonth()
        ' A day at sea, then a last day at sea in two elements.
        Dim numbers As New List(Of String)
        Try
            AddSeaReport(numbers, #5/10/2013#, "N 10° 00.0'", "W 020° 00.0'", 200)
            AddSeaReport(numbers, #5/11/2013#, "N 10° 00.0'", "W 016° 40.0'", 100, 100)
            ' As Preview log extract builds it, for the month up to the vessel's last report.
            Dim log As New clsLogMRVEventsReport(#5/1/2013#, #5/11/2013#, "Cargo carried", Db.Vessel)
            Assert.Equal({#5/10/2013#, #5/11/2013#}, log.LogMRVEventList.Select(Function(e) e.DateEvent))
        Finally
            RemoveReports(numbers)
        End Try
    End Sub

    <Fact>
    Public Sub MRVLogTableExportSavesTheEventsInTheWorkbookPicked()
        ' Two days at sea; the workbook picked in Export MRV log table's save dialog, with its LOGTABLE sheet.
        Dim numbers As New List(Of String)
        Dim table As String = Path.Combine(Db.Folder, "Export", "MRV log table.xls")
        Try
            AddSeaReport(numbers, #5/10/2013#, "N 10° 00.0'", "W 020° 00.0'", 200)
            AddSeaReport(numbers, #5/11/2013#, "N 10° 00.0'", "W 016° 40.0'", 100, 100)
            NewWorkbook(table, "LOGTABLE")
            Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Using dialog As New dlgMRVReport(Db.Vessel)
                ' The log as Preview MRV log makes it, then exported to the workbook picked.
                GetType(dlgMRVReport).GetField("MRVEventsLogReport", flags).SetValue(dialog, New clsLogMRVEventsReport(#5/1/2013#, #5/11/2013#, "Cargo carried", Db.Vessel))
                Assert.Equal(1, GetType(dlgMRVReport).GetMethod("funExportMRVEventsLogReportToTable", flags).Invoke(dialog, {table}))
            End Using
            ' The events' rows are in the file, from row 3 on.
            Using book As New ClosedXML.Excel.XLWorkbook(New MemoryStream(File.ReadAllBytes(table)))
                Dim sheet = book.Worksheet("LOGTABLE")
                Assert.Equal({#5/10/2013#, #5/11/2013#}, {sheet.Cell("B3").GetDateTime(), sheet.Cell("B4").GetDateTime()})
            End Using
        Finally
            RemoveReports(numbers)
        End Try
    End Sub

    <Fact>
    Public Sub MRVEventsListExportSavesTheEventsInTheWorkbookPicked()
        ' Two days at sea; the workbook picked in Export events' save dialog, with its DRIEVENTS sheet.
        Dim numbers As New List(Of String)
        Dim list As String = Path.Combine(Db.Folder, "Export", "MRV events list.xls")
        Try
            AddSeaReport(numbers, #5/10/2013#, "N 10° 00.0'", "W 020° 00.0'", 200)
            AddSeaReport(numbers, #5/11/2013#, "N 10° 00.0'", "W 016° 40.0'", 100, 100)
            NewWorkbook(list, "DRIEVENTS")
            Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim log As New clsLogMRVEventsReport(#5/1/2013#, #5/11/2013#, "Cargo carried", Db.Vessel)
            Using dialog As New dlgMRVReport(Db.Vessel)
                ' The log as Preview MRV log makes it, then its elements' events exported to the workbook picked.
                GetType(dlgMRVReport).GetField("MRVEventsLogReport", flags).SetValue(dialog, log)
                Assert.Equal(1, GetType(dlgMRVReport).GetMethod("funExportMRVEventsLogReport", flags).Invoke(dialog, {list}))
            End Using
            ' Each element's report number is in the file, from row 2 on.
            Assert.NotEmpty(log.LogDRIEvents)
            Using book As New ClosedXML.Excel.XLWorkbook(New MemoryStream(File.ReadAllBytes(list)))
                Dim sheet = book.Worksheet("DRIEVENTS")
                Assert.Equal(log.LogDRIEvents.Select(Function(e) e.DRNumber), Enumerable.Range(2, log.LogDRIEvents.Count).Select(Function(row) sheet.Cell("B" & row).GetString()))
            End Using
        Finally
            RemoveReports(numbers)
        End Try
    End Sub

    ''' <summary>A workbook of one empty sheet of the name given, written to the file named.</summary>
    Private Shared Sub NewWorkbook(file As String, sheet As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using book As New ClosedXML.Excel.XLWorkbook(), stream As New MemoryStream()
            book.AddWorksheet(sheet)
            book.SaveAs(stream)
            IO.File.WriteAllBytes(file, stream.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub MRVEventsLogOfAMonthWithoutReportsIsEmpty()
        ' As Preview log extract builds it for a month in which the vessel made no report.
        Dim log As New clsLogMRVEventsReport(#7/1/2012#, #7/31/2012#, "Cargo carried", Db.Vessel)
        Assert.Empty(log.LogMRVEventList)
    End Sub

    <Fact>
    Public Sub MRVEventsLogChecksTheDistanceBetweenPositionsAcrossTheDateLineAndAlongAParallel()
        ' A day across the 180th meridian, 66 miles between its positions, logged as 70; then a day along the parallel of
        ' 10°30'N, 590 miles between its positions, logged as 200.
        Dim numbers As New List(Of String)
        Try
            AddSeaReport(numbers, #6/10/2014#, "N 10° 00.0'", "E 179° 30.0'", 200)
            AddSeaReport(numbers, #6/11/2014#, "N 10° 30.0'", "W 179° 30.0'", 70)
            AddSeaReport(numbers, #6/12/2014#, "N 10° 30.0'", "W 169° 30.0'", 200)
            Dim log As New clsLogMRVEventsReport(#6/1/2014#, #6/30/2014#, "Cargo carried", Db.Vessel)
            ' Only the day along the parallel is shorter than the distance between its positions.
            Assert.Equal({"Event " & #6/12/2014#.ToShortDateString()}, log.ErrorsLog.Split(ChrW(10)).Where(Function(line) line.Contains("than minimum distance")).Select(Function(line) line.Substring(0, line.IndexOf(" ", 6))))
        Finally
            RemoveReports(numbers)
        End Try
    End Sub

    <Fact>
    Public Sub ETSReportRowsAgreeWithItsSummary()
        ' A sea passage between two EU ports that burnt 9 t of MGO, in a year with a phase-in of 70 %.
        Assert.Equal(1, New clsDRETSPhaseInData(Db.Vessel.DatabaseConnectionString) With {.ETSPhaseInYear = 2025, .ETSPhaseInScope = 0.7F}.UpdateNew())
        Dim passage As New clsETSReportItem(Db.Vessel, 1, "Sea") With {.DateInitial = New Date(2025, 3, 1), .PortOfDepartureIsEUPort = True, .PortOfArrivalIsEUPort = True}
        passage.EngineerinReportItemsList.Add(New cls_EngineeringReportDetailItem With {.MGO_ME = 9000})
        passage.GetData()
        Dim items As New clsETSReportItemList From {passage}
        Using report As New repETSReportSub(items, passage.CO2Emited, passage.CO2EmitedUnderEUA)
            Dim cell = Function(name As String) CDbl(CType(GetType(repETSReportSub).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(report), DevExpress.XtraReports.UI.XRTableCell).Text)
            Assert.True(cell("tabcellCO2EmissionTotal") > 28)
            Assert.Equal(cell("tabcellConsumptionSummary"), cell("tabcellCO2EmissionTotal"))
            Assert.Equal(cell("tabcellConsumptionForEUASummary"), cell("tabcellEmmisionOnHireSummary"))
        End Using
    End Sub

    <Fact>
    Public Sub ETSReportPreviewComesToTheFront()
        ' Under the start's window manager, Reports > ETS report as its menu opens it: Show report with the owner voyage
        ' numbers ticked and empty (its message box is closed), then with them unticked.
        Dim manager As Process = Db.StartWindowManager(), preview As Form = Nothing, active As Form = Nothing
        Try
            Using wizard As New dlgETSReport(Db.Vessel), user As New Timer With {.Interval = 1000}
                Dim numbers As CheckEdit = wizard.Controls.Find("chkACOwnerVoyageNo", True).Single()
                AddHandler user.Tick, Sub()
                                          If preview Is Nothing Then
                                              numbers.Checked = Not numbers.Checked
                                              CType(wizard.Controls.Find("cbtShowReport", True).Single(), SimpleButton).PerformClick()
                                              preview = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.Text = "EU ETS summary report")
                                          Else
                                              ' A second later the preview is the window with the focus.
                                              user.Stop()
                                              active = Form.ActiveForm
                                              preview.Close()
                                              wizard.Close()
                                          End If
                                      End Sub
                user.Start()
                wizard.ShowDialog()
            End Using
        Finally
            manager.Kill()
        End Try
        Assert.Same(preview, active)
    End Sub

    <Fact>
    Public Sub ETSReportPreviewStaysInFrontAfterPrint()
        ' Under the start's window manager, Reports > ETS report: Show report with the owner voyage numbers ticked and
        ' empty, its message box answered, then unticked; in the preview Print... and OK, on the ship's printer.
        Dim server As Integer = CInt(Db.StartServers("print-server.sh"))
        Dim manager As Process = Db.StartWindowManager(), preview As Form = Nothing, active As Form = Nothing, printed As Boolean
        Try
            Using wizard As New dlgETSReport(Db.Vessel), user As New Timer With {.Interval = 1000}
                Dim numbers As CheckEdit = wizard.Controls.Find("chkACOwnerVoyageNo", True).Single()
                AddHandler user.Tick, Sub()
                                          Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Print")
                                          If dialog IsNot Nothing Then
                                              CType(dialog.AcceptButton, Button).PerformClick()
                                          ElseIf preview Is Nothing Then
                                              numbers.Checked = Not numbers.Checked
                                              CType(wizard.Controls.Find("cbtShowReport", True).Single(), SimpleButton).PerformClick()
                                              preview = Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.Text = "EU ETS summary report")
                                          ElseIf Not printed Then
                                              printed = True
                                              preview.BeginInvoke(New MethodInvoker(AddressOf AllControls(preview).OfType(Of Button).Single(Function(b) b.Text = "Print...").PerformClick))
                                          Else
                                              ' A second after its print dialog the preview is the window with the focus.
                                              user.Stop()
                                              active = Form.ActiveForm
                                              preview.Close()
                                              wizard.Close()
                                          End If
                                      End Sub
                user.Start()
                wizard.ShowDialog()
            End Using
        Finally
            manager.Kill()
            Process.GetProcessById(server).Kill()
        End Try
        Assert.Same(preview, active)
    End Sub

    <Fact>
    Public Sub ETSReportIsExportedToPdfWhole()
        ' Reports > ETS report, Show report, and in its preview Export... to a PDF file; the report's table lines are longer
        ' than a line of the page.
        Dim pdf As String = Path.Combine(Db.Folder, "Export", "ETS report.pdf"), shown As String
        Using wizard As New dlgETSReport(Db.Vessel), timer As New Timer With {.Interval = 100}
            wizard.Show()
            CType(wizard.Controls.Find("cbtShowReport", True).Single(), SimpleButton).PerformClick()
            Dim preview As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "EU ETS summary report")
            shown = AllControls(preview).OfType(Of TextBox).Single().Text
            AddHandler timer.Tick, Sub()
                                       For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text = "Save As").ToArray()
                                           AllControls(form).OfType(Of ComboBox).Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = pdf
                                           CType(form.AcceptButton, Button).PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            AllControls(preview).OfType(Of Button).Single(Function(b) b.Text = "Export...").PerformClick()
            preview.Close()
        End Using
        ' Read back as text on its pages (CUPS's own pdftotext), it holds every character that the preview shows.
        Dim read As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal(TestDatabases.Solid(shown), TestDatabases.Solid(read.StandardOutput.ReadToEnd()))
    End Sub

    <Fact>
    Public Sub ElementFuelDeliveryIsEditedAndDeleted()
        ' A daily report with a port stay element and a fuel delivery, saved as the vessel window saves them.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Dim item As New clsDRItem(header, "Port") With {.HourBegin = "00:00", .HourEnd = "23:59"}
        Assert.Equal(1, item.UpdateNew())
        Dim delivery As New clsDRFuelDelivery(item.ItemStamp, header.Number, "Port", Db.Vessel.DatabaseConnectionString) With {.FuelName = "MDO", .Quantity = 25000}
        Assert.Equal(1, delivery.UpdateNew())
        Dim frame As String = "DR" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        For Each key As String In {"dbgDocuments", "dbgDeliveries", "dbgStoppages"}
            Db.System.Frames(frame).ItemSelectedKeys(key) = New clsItemSelectedKey(key, "", False)
        Next
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, opened As New List(Of String)
        Using window As New frmVessel, user As New Timer With {.Interval = 50}
            window.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            window.Show()
            ' The report picked in the list, Edit, the delivery's row selected; its dialog is cancelled, Delete answered Yes.
            Dim reports As TreeView = window.Controls.Find("TVDR", True).Single()
            reports.SelectedNode = reports.Nodes.Find(header.ItemStamp & "N", True).Single()
            CType(GetType(frmVessel).GetProperty("mnuEdit", flags).GetValue(window), ToolStripMenuItem).PerformClick()
            Dim deliveries As DataGridView = window.Controls.Find("dbgDeliveries", True).Single()
            AddHandler user.Tick, Sub()
                                      For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso (TypeOf f Is dlgFuelDeliveryNewEdit OrElse f.GetType().Name.EndsWith("MessageBoxForm"))).ToArray()
                                          opened.Add(form.GetType().Name)
                                          CType(If(TypeOf form Is dlgFuelDeliveryNewEdit, form.Controls.Find("cbtCancel", True).Single(), form.AcceptButton), IButtonControl).PerformClick()
                                      Next
                                  End Sub
            TestDatabases.KeepMessageBoxes = True
            user.Start()
            Try
                For Each button As String In {"cbtEditDelivery", "cbtDeleteDelivery"}
                    deliveries.Rows(0).Selected = True
                    CType(window.Controls.Find(button, True).Single(), SimpleButton).PerformClick()
                Next
            Finally
                TestDatabases.KeepMessageBoxes = False
            End Try
            Assert.Equal(0, deliveries.Rows.Count)
            ' Close, answered Yes, with the element's port focused, unloads the report.
            Assert.True(CType(window.Controls.Find("cmbMAPortsLocal", True).Single(), LookUpEdit).MaskBox.Focus())
            GetType(frmVessel).GetMethod("funUnloadGraphicLayer", flags).Invoke(window, Nothing)
        End Using
        Assert.Equal({"dlgFuelDeliveryNewEdit", "XtraMessageBoxForm", "XtraMessageBoxForm"}, opened)
        Assert.True(New clsDRFuelDelivery(delivery.ItemStamp, Db.Vessel.DatabaseConnectionString).IsDeleted)
    End Sub

    <Fact>
    Public Sub FuelConsumptionEditedKeepsItsQuantity()
        ' An element's consumption of 12.34 t of MDO, saved as the vessel window saves it.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Dim item As New clsDRItem(header, "Port") With {.HourBegin = "00:00", .HourEnd = "23:59"}
        Assert.Equal(1, item.UpdateNew())
        Dim consumption As New clsDRFuelOperation("MDO", "ME1", item.ItemStamp, header.Number, "Port", Db.Vessel.DatabaseConnectionString) With {.Quantity = 12.34F}
        Assert.Equal(1, consumption.UpdateNew())
        Try
            ' Opened as Fuels operations > Edit consumption opens it; only a comment typed, then OK.
            Using dialog As New dlgFuelConsumptionEdit With {.flagConsumptionItemStamp = consumption.ItemStamp, .flagVesselItemStamp = Db.Vessel.ItemStamp,
                                                              .flagOpenMode = "Edit", .flagDateInitial = consumption.OperationDate, .flagDateFinal = consumption.OperationDate}
                dialog.Show()
                dialog.Controls.Find("txtComments", True).Single().Text = "Sounded again"
                CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
            End Using
            Dim saved As New clsDRFuelOperation(consumption.ItemStamp, Db.Vessel.DatabaseConnectionString)
            Assert.Equal("Sounded again", saved.Comments)
            Assert.Equal(12.34F, saved.Quantity)
        Finally
            ' Deleted, so that the fuels operations' totals of other tests see no consumption of this test.
            consumption.UpdateDelete()
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub ElementStoppageIsSavedOnlyWithItsDescription()
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString)
        Assert.Equal(1, header.UpdateNew())
        Dim item As New clsDRItem(header, "Port") With {.HourBegin = "00:00", .HourEnd = "23:59"}
        Assert.Equal(1, item.UpdateNew())
        Try
            ' Opened as an element's Stoppages > New opens it; its type and hours filled in, OK pressed without a description
            ' (its "Empty field" message box answered), then with one.
            Using dialog As New dlgDRStoppageNewEdit With {.flagOpenFrom = "DRItem", .flagOpenMode = "New", .flagDRItemItemStamp = item.ItemStamp,
                                                            .flagDRItemHourBegin = "00:00", .flagDRItemHourEnd = "23:59", .flagVesselItemStamp = Db.Vessel.ItemStamp,
                                                            .flagDRStoppageDateTime = Date.Today.AddHours(23), .flagDRNumber = header.Number,
                                                            .flagOVN = header.OwnerVoyageNumber, .flagCVN = header.ChartererVoyageNumber, .flagPortName = item.PortName}
                dialog.Show()
                CType(dialog.Controls.Find("cmbStoppageType", True).Single(), ComboBoxEdit).SelectedIndex = 0
                dialog.Controls.Find("txtHourFrom", True).Single().Text = "08:00"
                dialog.Controls.Find("txtHourTo", True).Single().Text = "09:30"
                Dim ok As SimpleButton = dialog.Controls.Find("cbtOK", True).Single()
                ok.PerformClick()
                Assert.Empty(New clsDRStoppages(item.ItemStamp, Db.Vessel.DatabaseConnectionString).DRStoppages)
                dialog.Controls.Find("txtStoppageDescription", True).Single().Text = "Rain, hatches closed"
                ok.PerformClick()
            End Using
            Assert.Equal("Rain, hatches closed", New clsDRStoppages(item.ItemStamp, Db.Vessel.DatabaseConnectionString).DRStoppages.Values.Single().Comments)
        Finally
            header.UpdateDelete()
        End Try
    End Sub

    <Fact>
    Public Sub DWTCarriedOutsideTheHydrostaticTableGoesOnFromItsRows()
        ' A hydrostatic table of two rows, at drafts 8 and 10 m, saved as the hydrostatics manager saves them.
        Assert.Equal(1, New clsHydrostatic(Db.Vessel.DatabaseConnectionString) With {.Draft = 8, .V = 10000, .D = 10250}.UpdateNew())
        Assert.Equal(1, New clsHydrostatic(Db.Vessel.DatabaseConnectionString) With {.Draft = 10, .V = 13000, .D = 13325}.UpdateNew())
        Try
            ' An element's DWT carried opened, as its button opens it, at a mean draft of 11 m in sea water.
            Using dialog As New dlgDRDWTCarried(Db.Vessel.VesselIMONo, Date.Today, Date.Today, "00:00", "12:00", 1.025F, 11, 5000, "")
                dialog.Show()
                ' The table's line goes on past its last row: 1500 m3 and 1537.5 t a metre.
                Assert.Equal(14500.0, CDbl(dialog.Controls.Find("lblBuoyancy", True).Single().Text), 1)
                Assert.Equal(14862.5, CDbl(dialog.Controls.Find("lblDisplacement", True).Single().Text), 1)
            End Using
            ' And at 4 m, below the first row: the line from draft 0 gives half the first row, at the table's density.
            Using dialog As New dlgDRDWTCarried(Db.Vessel.VesselIMONo, Date.Today, Date.Today, "00:00", "12:00", 1.025F, 4, 5000, "")
                dialog.Show()
                Assert.Equal(5000.0, CDbl(dialog.Controls.Find("lblBuoyancy", True).Single().Text), 1)
                Assert.Equal(5125.0, CDbl(dialog.Controls.Find("lblDisplacement", True).Single().Text), 1)
            End Using
        Finally
            Db.Run("VSL001", "DELETE FROM Hydrostatics")
        End Try
    End Sub

    <Fact>
    Public Sub HydrostaticImportThatLosesARowSaysSo()
        ' Two rows of the hydrostatic table, the second edited to the first's draft, as the hydrostatic dialog's Edit can.
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Assert.Equal(1, New clsHydrostatic(cs) With {.Draft = 8, .V = 10000, .D = 10250}.UpdateNew())
        Dim second As New clsHydrostatic(cs) With {.Draft = 10, .V = 13000, .D = 13325}
        Assert.Equal(1, second.UpdateNew())
        second.Draft = 8
        Assert.Equal(1, second.UpdateEdit())
        Dim file As String = Path.Combine(Db.Folder, "Export", "hydrostatics.hcfg"), shown As New List(Of String)
        Dim frame As String = Db.Vessel.VesselIMONo & "HydrostaticsManager"
        Try
            ' Hydrostatics opened as the vessel window's menu opens it; Export to the file picked, then Import of that file.
            Db.System.ManageFrame("Open", frame, 1, "View")
            Db.System.Frames(frame).ItemSelectedKeys("dbgHydrostatics") = New clsItemSelectedKey("dbgHydrostatics", "", False)
            Using manager As New frmHydrostaticsManager(Db.Vessel.VesselIMONo, cs, Db.Vessel.VesselsConnectionString), user As New Timer With {.Interval = 100}
                manager.Show()
                AddHandler user.Tick, Sub()
                                          For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso f IsNot manager).ToArray()
                                              If form.GetType().Name.EndsWith("MessageBoxForm") Then
                                                  shown.Add(String.Join(" ", AllControls(form).OfType(Of Label).Select(Function(l) l.Text)))
                                                  form.Close()
                                              Else
                                                  ' The file dialog: the file's name typed in its name box, then its Save or Open button.
                                                  AllControls(form).OfType(Of ComboBox).Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                                  AllControls(form).OfType(Of Button).First(Function(b) {"Save", "Open"}.Contains(b.Text)).PerformClick()
                                              End If
                                          Next
                                      End Sub
                TestDatabases.KeepMessageBoxes = True
                user.Start()
                Try
                    For Each button As String In {"cbtExport", "cbtImport"}
                        CType(manager.Controls.Find(button, True).Single(), SimpleButton).PerformClick()
                    Next
                Finally
                    TestDatabases.KeepMessageBoxes = False
                End Try
                manager.Close()
            End Using
            ' The file's second row, refused at its draft, is lost from the table, and the import says so.
            Assert.Equal(1, New clsHydrostaticList(cs).Count)
            Assert.Equal({"Hydrostatic data successfully exported.", "Hydrostatic data not fully imported."}, shown)
        Finally
            Db.Run("VSL001", "DELETE FROM Hydrostatics")
        End Try
    End Sub

    <Fact>
    Public Sub CompletedReportShownForEditStaysCompleted()
        ' A completed report of today, its header made for editing and filled as the vessel window makes it.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString) With {.IsCompleted = True, .IsEdited = True}
        Using form As New Form
            Dim panel As New ctrlDRHeader(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselIMONo, header)
            form.Controls.Add(panel)
            panel.RefreshData(header)
            Assert.True(CType(panel.Controls.Find("tlpanchkCompleted", True).Single(), CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ElementPortClearedLeavesNoPort()
        ' A port stay element's port picked, then cleared, as the user does in its list.
        Dim item As New clsDRItem(New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString), "Port")
        Using form As New Form
            Dim panel As New ctrlDRItem(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselIMONo, item, False, form)
            panel.RefreshData(item, False)
            Dim ports As LookUpEdit = panel.Controls.Find("cmbMAPortsLocal", True).Single()
            ports.EditValue = "-none-"
            ports.EditValue = Nothing
            Assert.Equal("", panel.Controls.Find("lblMAPorts", True).Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub DWTCarriedCheckWithoutCargoOnBoardAnswers()
        Assert.Equal(1, New clsHydrostatic(Db.Vessel.DatabaseConnectionString) With {.Draft = 8, .V = 10000, .D = 10250}.UpdateNew())
        Dim item As New clsDRItem(New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString), "Port")
        Try
            ' An element with its hours, density and drafts but no cargo on board; its DWT carried check clicked.
            Using form As New Form
                Dim panel As New ctrlDRItem(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselIMONo, item, False, form)
                panel.RefreshData(item, False)
                For Each pair As String() In {({"lblMAFromUTC", "00:00"}), ({"lblMAToUTC", "12:00"}), ({"lblCOWaterDensity", "1"}),
                                              ({"lblCODraftAFT", "8"}), ({"lblCODraftFWD", "8"}), ({"lblCOTotalCargoOnBoard", ""})}
                    panel.Controls.Find(pair(0), True).Single().Text = pair(1)
                Next
                Assert.Null(Record.Exception(Sub() CType(panel.Controls.Find("cbtDWTCarriedCheck", True).Single(), SimpleButton).PerformClick()))
            End Using
        Finally
            Db.Run("VSL001", "DELETE FROM Hydrostatics")
        End Try
    End Sub

    <Fact>
    Public Sub FuelDeliveryPickedOpensAtTheFirstOK()
        Dim shown As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList(), opened As New List(Of String)
        Using dialog As New dlgSelectDelivery With {.flagVesselItemStamp = Db.Vessel.ItemStamp, .flagDRNumber = "0001", .flagDRType = "Sea",
                                                    .flagDateInitial = Today, .flagDateFinal = Today},
              user As New Timer With {.Interval = 50}, watcher As New Timer With {.Interval = 50}
            ' Shown as a daily report element's Deliveries/surveys New shows it, the user clicks "Fuel delivery", then OK.
            shown.Add(dialog)
            AddHandler user.Tick, Sub()
                                      user.Stop()
                                      Dim kinds As DevExpress.XtraEditors.RadioGroup = dialog.Controls.Find("rbtgroupSelection", True).Single()
                                      Dim fuel As RadioButton = kinds.Controls.OfType(Of RadioButton).First(Function(b) b.Text = "Fuel delivery")
                                      For Each button As Integer In {&H201, &H202}
                                          PostMessage(fuel.Handle, button, New IntPtr(1), New IntPtr(5 << 16 Or 5))
                                      Next
                                      Application.DoEvents()
                                      Assert.Equal(0, kinds.SelectedIndex)
                                      CType(dialog.Controls.Find("cbtOK", True).Single(), Button).PerformClick()
                                  End Sub
            ' Each form that comes up after it is seen, and closed.
            AddHandler watcher.Tick, Sub()
                                         For Each form As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso Not shown.Contains(f)).ToArray()
                                             opened.Add(form.GetType().Name)
                                             form.Close()
                                         Next
                                     End Sub
            TestDatabases.KeepMessageBoxes = True
            user.Start()
            watcher.Start()
            Try
                dialog.ShowDialog()
            Finally
                TestDatabases.KeepMessageBoxes = False
            End Try
        End Using
        ' The fuel delivery form opened, with no "Nothing selected" question before it.
        Assert.Equal({"dlgFuelDeliveryNewEdit"}, opened)
    End Sub

    <Fact>
    Public Sub OperationsSelectionReportIsPreviewedAndPrintedWhole()
        ' A fuel and an oil delivered today, as the fuels and oils operations save them.
        Assert.Equal(1, New clsDRFuelOperation(Db.Vessel.DatabaseConnectionString) With {.OperationDate = Date.Today, .OperationKind = "D", .FuelName = "LSFO 180", .Quantity = 31250}.UpdateNew())
        Assert.Equal(1, New clsDROilOperation(Db.Vessel.DatabaseConnectionString) With {.OperationDate = Date.Today, .OperationKind = "D", .OilName = "ME-SYS-30", .Quantity = 410}.UpdateNew())
        ' Managers > Fuels operations, then Oils operations, each on its frame as its menu opens it: Operations report -
        ' for selection, in the totals Show report, and in the preview Print... answered with OK.
        For Each window As Form In {New frmFuelsOperations With {.flgVesselItemStamp = Db.Vessel.ItemStamp}, New frmOilsOperations With {.flgVesselItemStamp = Db.Vessel.ItemStamp}}
            Dim frame As String = Db.Vessel.VesselIMONo & window.GetType().Name.Substring(3), totals As New List(Of String), shown As String = Nothing
            Db.System.ManageFrame("Open", frame, 1, "View")
            Db.System.Frames(frame).ItemSelectedKeys("dbgOperations") = New clsItemSelectedKey("dbgOperations", "", False)
            Dim printed As String = Db.PrintedText(Sub()
                                                       Using user As New Timer With {.Interval = 100}
                                                           AddHandler user.Tick, Sub()
                                                                                     Dim dialog As dlgDREngineTotals = Application.OpenForms.OfType(Of dlgDREngineTotals).SingleOrDefault()
                                                                                     If dialog Is Nothing Then Return
                                                                                     user.Stop()
                                                                                     totals.AddRange(AllControls(dialog).OfType(Of DataGridView).SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value))))
                                                                                     CType(dialog.Controls.Find("cbtExport", True).Single(), SimpleButton).PerformClick()
                                                                                     shown = PrintFromPreview(Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text.StartsWith("DR Engine Report")))
                                                                                     dialog.Close()
                                                                                 End Sub
                                                           window.Show()
                                                           user.Start()
                                                           CType(window.Controls.Find("cbtSelectedTotals", True).Single(), SimpleButton).PerformClick()
                                                           window.Close()
                                                       End Using
                                                   End Sub)
            ' The preview shows each figure of the totals' fuel and oil rows, and the printout every character of the preview.
            Assert.Contains("LSFO 180", totals)
            Assert.Contains("ME-SYS-30", totals)
            Assert.All(totals, Sub(figure) Assert.Contains(figure, shown))
            Assert.Equal(TestDatabases.Solid(shown), printed)
        Next
    End Sub

    <Fact>
    Public Sub CIIPassageDistanceClearedKeepsItsDialog()
        ' Daily reports > vessel > CII passage: the passage distance cleared, a lone comma typed, then a distance.
        Using dialog As New dlgCIISimulation(Db.Vessel)
            dialog.Show()
            Dim distance As TextEdit = CType(dialog.Controls.Find("txtDistance", True).Single(), TextEdit)
            For Each typed As String In {"", ",", "120"}
                Assert.Null(Record.Exception(Sub() distance.MaskBox.Text = typed))
            Next
            Assert.True(dialog.Visible)
            dialog.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CalendarOfAVesselWithoutReportsOpens()
        ' A second vessel on a new vessel database, which holds no daily report yet.
        Dim cs As String = TestDatabases.VesselConnectionString.Replace("VSL001", "VSL053")
        Db.NewVesselDatabase("VSL053")
        Db.Run("IXNOVO", "INSERT INTO Vessels (ItemStamp, VesselNo, VesselName, VesselPrefix, VesselIMONo, ConnectionString, VesselDatabase) " &
            "VALUES ('V0053', '53', 'New Vessel', 'VSL053', '7654321', @ConnectionString, 'VSL053')", "@ConnectionString", cs)
        Try
            ' Daily reports > Calendar, as the vessel window's menu opens it.
            Using calendar As New frmDRCalendar(cs, "V0053")
                calendar.Show()
                Application.DoEvents()
                Assert.True(calendar.Visible)
                ' Its wait form closed.
                Assert.Empty(Application.OpenForms.OfType(Of WaitF)())
                calendar.Close()
            End Using
        Finally
            Db.Run("IXNOVO", "DELETE FROM Vessels WHERE ItemStamp='V0053'")
        End Try
    End Sub

    <Fact>
    Public Sub VoyageEditedKeepsItsHours()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim voyage As New clsVoyage(cs) With {.VoyageNo = "53/2011", .DateBegin = #5/1/2011#, .DateEnd = #5/9/2011#, .HourBegin = "06:30", .HourEnd = "18:45"}
        Assert.Equal(1, voyage.UpdateNew())
        ' Voyages > Edit on the voyage, as the voyages manager opens it, then OK.
        Dim frame As String = Db.Vessel.VesselIMONo & "VoyagesManager"
        Db.System.ManageFrame("Open", frame, 1, "View")
        Db.System.Frames(frame).ItemSelectedKeys("dbgVoyages") = New clsItemSelectedKey("dbgVoyages", voyage.ItemStamp, False)
        Using dialog As New dlgVoyageNewEdit("Edit", "Window", Db.Vessel.VesselIMONo, cs)
            dialog.VoyageEdited.LoadByItemStamp(voyage.ItemStamp, cs)
            dialog.Show()
            CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
            Assert.True(dialog.IsDisposed)
        End Using
        Dim saved As New clsVoyage(voyage.ItemStamp, cs)
        Assert.Equal({"06:30", "18:45"}, {saved.HourBegin, saved.HourEnd})
    End Sub

    <Fact>
    Public Sub VoyageDeletedLeavesTheVoyagesList()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim voyage As New clsVoyage(cs) With {.VoyageNo = "55/2011", .DateBegin = #6/1/2011#, .DateEnd = #6/9/2011#, .HourBegin = "06:00", .HourEnd = "18:00"}
        Assert.Equal(1, voyage.UpdateNew())
        ' Voyages, as the vessel window's menu opens it; the voyage focused, Delete answered Yes.
        Dim frame As String = Db.Vessel.VesselIMONo & "VoyagesManager"
        Db.System.ManageFrame("Open", frame, 1, "View")
        Db.System.Frames(frame).ItemSelectedKeys("dbgVoyages") = New clsItemSelectedKey("dbgVoyages", "", False)
        Using manager As New frmVoyagesManager With {.flgVesselItemStamp = Db.Vessel.ItemStamp}
            manager.Show()
            manager.RemoteSelectVoyage(voyage.ItemStamp)
            TestDatabases.AnswerMessageBoxes(Sub() CType(manager.Controls.Find("cbtDelete", True).Single(), SimpleButton).PerformClick())
            ' Deleted, the voyage is no longer listed.
            Assert.True(New clsVoyage(voyage.ItemStamp, cs).IsDeleted)
            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView = CType(manager.Controls.Find("gridVoyages", True).Single(), DevExpress.XtraGrid.GridControl).MainView
            Assert.DoesNotContain(voyage.ItemStamp, Enumerable.Range(0, view.RowCount).Select(Function(r) CStr(view.GetRowCellValue(r, "ItemStamp"))))
            manager.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UpdateWithoutAReportClosesItsWaitScreen()
        ' Edit with no report picked, then Update, as the vessel window's menu runs them.
        Dim frame As String = "DR" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using window As New frmVessel
            window.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            window.Show()
            CType(GetType(frmVessel).GetProperty("mnuEdit", flags).GetValue(window), ToolStripMenuItem).PerformClick()
            Dim update As ToolStripMenuItem = GetType(frmVessel).GetProperty("mnuUpdate", flags).GetValue(window)
            Assert.True(update.Enabled)
            update.PerformClick()
            ' The wait screen that Update shows is closed again.
            Dim waiting As Boolean = Application.OpenForms.OfType(Of WaitF)().Any(Function(f) f.Visible)
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            Assert.False(waiting)
        End Using
    End Sub

    <Fact>
    Public Sub ReportPickedShowsItsDateAsYearMonthDay()
        ' A report of 5 March 2024, a one-digit month and day, saved as the vessel window saves it.
        Dim header As New clsDRHeader(Db.Vessel.VesselPrefix, Db.Vessel.DatabaseConnectionString) With {
            .DateDRBegin = #3/5/2024#, .DateDREnd = #3/5/2024#, .HourFrom = "00:00", .HourTo = "23:59"}
        Assert.Equal(1, header.UpdateNew())
        Dim frame As String = "DR" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Try
            Using window As New frmVessel
                window.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
                window.Show()
                ' Picked in the report list; the status bar shows its date as its placeholder ____-__-__ lays it out.
                Dim reports As TreeView = window.Controls.Find("TVDR", True).Single()
                reports.SelectedNode = reports.Nodes.Find(header.ItemStamp & "N", True).Single()
                Dim shown As ToolStripStatusLabel = GetType(frmVessel).GetProperty("sbatitemDRDate", flags).GetValue(window)
                Assert.Equal("2024-03-05", shown.Text)
                GetType(frmVessel).GetMethod("funUnloadGraphicLayer", flags).Invoke(window, Nothing)
            End Using
        Finally
            RemoveReports(New List(Of String) From {header.Number})
        End Try
    End Sub
End Class
