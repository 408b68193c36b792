Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>Faults seen in use: managers closed with a row selected, access rows clicked one after another, components
''' on a new vessel database, a deleted device added again by its title, a job made from a layout, a job left without
''' its layout dropping the layout's advanced report, a job's report dialog laid out whole, a job reported with its
''' Internal advanced report and its report moved to another date with its trend row, a job's report refused when a
''' figure of its advanced report that must not be 0 is left empty, a job loaded by its number with its own advanced
''' report, a logged report's advanced report naming its layout file in its footer, a new report's form taking a check
''' box in a table cell's container left clear in the job's last report, new jobs and layouts numbered after ones saved
''' meanwhile, the reminder's jobs with no time ticked, task group numbers, task groups under their headings after a new
''' heading, a task layout left open on a letter pasted for its number of receivers, the options' saved default
''' currency, their test mode ticked and unticked twice in a row, a task saved, reopened and reported, its printout, a
''' task created later in its day listed among the active tasks, a task of a stamp not stored given a document, the main
''' window's status bar set by its server check; a user's and the new events' printouts printed from their preview; the
''' optimizer's passage keeping its fuels in the order of its fuel types, its passages at the largest mean draft
''' averaged, its averaged fuel of passages at one weather factor, its results not reported saved with no vessel ticked,
''' and its mid draft table not reported saved when the stored one cannot be deleted; the maintenance summary exported
''' for its mail where dates are written with slashes; the address, automation
''' code, consumable, device and work order group dialogs kept open when their save is refused; a document's new version
''' taking the number typed, and a new document keeping the active range set before its new version's dialog; the
''' documents manager's name search finding documents versioned today, and kept after a document is edited; the
''' components manager's drawing box emptied by the user and its tree's font stepped through its three sizes; a
''' consumable's out-of-stock transaction opened for editing; a filed transfer saved again from its dialog staying filed
''' without taking its parts out of stock again; an address's groups changed in its Edit dialog and cancelled; the
''' configuration manager's automation codes row locked while no code is stored; a task sheet of several pages, its
''' description taller than a page, printed from its preview.</summary>
<Collection("System")>
Public Class ManagerFaultsTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
    End Sub

    ''' <summary>Runs the job and returns the exceptions that the program's handlers raised meanwhile (the program's start
    ''' ends the program on them).</summary>
    Private Shared Function Faults(job As Action) As List(Of Exception)
        Dim raised As New List(Of Exception)
        Dim handler As New Threading.ThreadExceptionEventHandler(Sub(s, e) raised.Add(e.Exception))
        AddHandler Application.ThreadException, handler
        Try
            job()
        Finally
            RemoveHandler Application.ThreadException, handler
        End Try
        Return raised
    End Function

    ''' <summary>The user's click in the middle of a grid's cell, posted as the mouse posts it.</summary>
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer, column As Integer)
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(column, row, False)
        For Each button As Integer In {&H201, &H202}
            PostMessage(grid.Handle, button, New IntPtr(1), New IntPtr((cell.Y + cell.Height \ 2) << 16 Or (cell.X + cell.Width \ 2)))
        Next
    End Sub

    <Fact>
    Public Sub ManagerClosesWithARowSelected()
        Assert.Equal(1, New clsLevelAccessDetails With {.FrameName = "frmUsersManager", .ControlName = "cbtEdit", .L9 = True}.UpdateNew())
        ' Opened as the main window's Access details menu opens it.
        Assert.True(Db.System.ManageFrame("Open", "AccessDetails", 1, "View"))
        Db.System.Frames("AccessDetails").ItemSelectedKeys.Add("dbgAccessDetails", New clsItemSelectedKey("dbgAccessDetails", "", False))
        Dim manager As New frmAccessDetails
        manager.Show()
        Dim grid As DataGridView = manager.Controls.Find("dbgAccessDetails", True).Single()
        grid.Rows(grid.Rows.Count - 1).Selected = True
        Assert.Empty(Faults(AddressOf manager.Close))
        Assert.True(manager.IsDisposed)
        Assert.False(Db.System.Frames.ContainsKey("AccessDetails"))
    End Sub

    <Fact>
    Public Sub AccessRowsClickedOneAfterAnother()
        Dim points = {"cbtDeckLog", "cbtEngineLog"}.Select(Function(c) New clsLevelAccessDetails With {.Description = c, .FrameName = "frmVessel", .ControlName = c, .L9 = True}).ToArray()
        For Each point In points
            Assert.Equal(1, point.UpdateNew())
        Next
        ' General > Common managers > Access, then a click on each row: Mono deselects the old row first.
        Assert.True(Db.System.ManageFrame("Open", "AccessDetails", 1, "View"))
        Db.System.Frames("AccessDetails").ItemSelectedKeys.Add("dbgAccessDetails", New clsItemSelectedKey("dbgAccessDetails", "", False))
        Using manager As New frmAccessDetails
            manager.Show()
            Dim grid As DataGridView = manager.Controls.Find("dbgAccessDetails", True).Single()
            For Each point In points
                Dim row As Integer = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = point.ItemStamp).Index
                Assert.Empty(Faults(Sub()
                                        ClickCell(grid, row, grid.Columns("Description").Index)
                                        Application.DoEvents()
                                    End Sub))
                Assert.Equal(point.ItemStamp, Db.System.Frames("AccessDetails").ItemSelectedKeys("dbgAccessDetails").ItemKey)
            Next
            manager.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NewVesselDatabaseTakesComponentsUnderItsGroups()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        ' The tree as the components manager loads it holds a main group, its group and subgroup.
        Dim tree As New clsMAComponentList(cs, vcs, language, False, False, False)
        Dim numbers = tree.Cast(Of clsMAComponent).ToDictionary(Function(c) c.ComponentNumber, Function(c) c.ComponentNumberOwner)
        Assert.Equal({"-1", "2", "21"}, {numbers("2"), numbers("21"), numbers("211")})
        ' New component, sub-component and part, numbered as the manager numbers them and saved as its dialog saves them.
        For Each made In {({"211", "211.1", "C"}), ({"211.1", "211.1.1", "C"}), ({"211.1.1", "211.1.1-10", "P"})}
            Dim predicted As String = If(made(2) = "P", tree.GetPredictedNewPartNumber(made(0), cs), tree.GetPredictedNewComponentNumber(made(0), cs))
            Dim component As New clsMAComponent(made(0), predicted, made(2) = "P", False, language, cs, vcs)
            component.ComponentNumber = component.ComponentNumberDefault
            Assert.Equal(made(1), component.ComponentNumber)
            Assert.Equal(1, component.UpdateNew())
        Next
    End Sub

    <Fact>
    Public Sub DeletedDeviceAddedAgainIsItsRestoredRow()
        Dim vcs As String = Db.Vessel.VesselsConnectionString
        Dim device As New clsMADevice(vcs) With {.DeviceTitle = "Ballast pump", .DeviceDescription = "Aft"}
        Assert.Equal(1, device.UpdateNew())
        Assert.Equal(1, device.UpdateDelete())
        ' Added again under its title, as the devices manager's New saves it: the deleted row comes back, and the manager
        ' selects and edits the device by its key.
        Dim again As New clsMADevice(vcs) With {.DeviceTitle = "Ballast pump", .DeviceDescription = "Forward"}
        Assert.Equal(1, again.UpdateNew())
        Assert.Equal(device.ItemStamp, again.ItemStamp)
        Assert.Equal(1, again.UpdateEdit())
    End Sub

    <Fact>
    Public Sub JobTakesItsLayoutsDueWindow()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim layout As New clsMAJobLayout(cs) With {.LayoutCodeName = "O", .LayoutTitle = "Purifier overhaul", .Description = "Overhaul",
            .Department = "Engine", .Incharged = "Chief Engineer", .PeriodType = "M", .Period = 6, .IsDueWindow = True, .DueWindowType = "W", .DueWindowValue = 2}
        Assert.Equal(1, layout.UpdateNew())
        ' Opened as the components manager's New periodic job opens it, then the layout picked.
        Assert.True(Db.System.ManageFrame("Open", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New"))
        Dim component As New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage)
        Using dialog As New dlgJobNewEdit(New clsMAJob(component, cs, vcs), Db.Vessel, "New", "ComponentsManager")
            dialog.Show()
            Dim number As ComboBoxEdit = dialog.Controls.Find("cmbLayoutNumber", True).Single()
            Dim jobNumber As String = dialog.JobEdited.JobNumber
            number.SelectedIndex = number.Properties.Items.IndexOf(layout.LayoutCodeName)
            ' The layout's job type gives the job its number, and its due window stays.
            Assert.NotEqual(jobNumber, dialog.JobEdited.JobNumber)
            Assert.Equal({"W", "2"}, {dialog.JobEdited.DueWindowType, dialog.JobEdited.DueWindowValue.ToString()})
            Assert.Equal(2D, CType(dialog.Controls.Find("spinDueWindow", True).Single(), SpinEdit).Value)
            ' The layout's due window type is read-only: a click on its button opens no list to pick another from.
            Dim windowType As ComboBoxEdit = dialog.Controls.Find("cmbDueWindowType", True).Single()
            windowType.PerformClick(windowType.Properties.Buttons(0))
            Assert.False(windowType.IsPopupOpen)
        End Using
        Db.System.ManageFrame("Close", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New")
    End Sub

    <Fact>
    Public Sub JobTakesTheLayoutPickedByTitle()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim layout As New clsMAJobLayout(cs) With {.LayoutCodeName = "I", .LayoutTitle = "Windlass inspection", .Description = "Inspection",
            .Department = "Deck", .Incharged = "Chief Officer", .PeriodType = "M", .Period = 3, .IsDueWindow = True, .DueWindowType = "D", .DueWindowValue = 5}
        Assert.Equal(1, layout.UpdateNew())
        ' The components manager's New periodic job, then the layout picked by its title.
        Assert.True(Db.System.ManageFrame("Open", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New"))
        Dim component As New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage)
        Using dialog As New dlgJobNewEdit(New clsMAJob(component, cs, vcs), Db.Vessel, "New", "ComponentsManager")
            dialog.Show()
            Dim title As ComboBoxEdit = dialog.Controls.Find("cmbLayoutTitle", True).Single()
            title.SelectedIndex = title.Properties.Items.IndexOf(layout.LayoutTitle)
            Assert.Equal({layout.LayoutCodeName, "Inspection", "D", "5"}, {dialog.JobEdited.LayoutNumber,
                CType(dialog.Controls.Find("cmbJobType", True).Single(), ComboBoxEdit).Text, dialog.JobEdited.DueWindowType, dialog.JobEdited.DueWindowValue.ToString()})
        End Using
        Db.System.ManageFrame("Close", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New")
    End Sub

    <Fact>
    Public Sub JobLeftWithoutItsLayoutDropsTheLayoutsAdvancedReport()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim advanced As New clsMAAdvancedReport(cs) With {.AdvancedReportTitle = "Boiler water tests", .AdvancedReportType = "File",
            .AdvancedReportFile = "Boiler water tests.xlsx"}
        Assert.Equal(1, advanced.UpdateNew())
        Dim layout As New clsMAJobLayout(cs) With {.LayoutCodeName = "C", .LayoutTitle = "Boiler water check", .Description = "Water tests",
            .Department = "Engine", .Incharged = "Chief Engineer", .PeriodType = "W", .Period = 1, .AdvancedReportItemStamp = advanced.ItemStamp}
        Assert.Equal(1, layout.UpdateNew())
        ' The components manager's New periodic job, the layout picked by its number, then the blank number picked.
        Assert.True(Db.System.ManageFrame("Open", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New"))
        Dim component As New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage)
        Using dialog As New dlgJobNewEdit(New clsMAJob(component, cs, vcs), Db.Vessel, "New", "ComponentsManager")
            dialog.Show()
            Dim number As ComboBoxEdit = dialog.Controls.Find("cmbLayoutNumber", True).Single()
            Dim report As ComboBoxEdit = dialog.Controls.Find("cmbAdvancedReportTitle", True).Single()
            number.SelectedIndex = number.Properties.Items.IndexOf(layout.LayoutCodeName)
            Assert.Equal("Boiler water tests", report.Text)
            number.SelectedIndex = number.Properties.Items.IndexOf("")
            ' The layout's fields are cleared, its advanced report with them: the job is not saved with it.
            Assert.Equal({"", ""}, {report.Text, dialog.JobEdited.AdvancedReportItemStamp})
        End Using
        Db.System.ManageFrame("Close", "JOBDLG" & Db.Vessel.ItemStamp, 2, "New")
    End Sub

    <Fact>
    Public Sub JobReportDialogShowsItsReportGroupWhole()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        ' The components manager's Unplanned job report on a component.
        Assert.True(Db.System.ManageFrame("Open", "JREPDLG" & Db.Vessel.ItemStamp, 1, "New"))
        Dim component As New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage)
        Using dialog As New dlgJobReportNewEdit(component, Db.Vessel, "New", "ComponentsManager")
            dialog.Show()
            ' The title's button and the boxes right of the Report group end left of the advanced report panel beside it.
            Dim panel As Control = dialog.Controls.Find("gboxAdvancedReportEdit", True).Single()
            Dim panelLeft As Integer = dialog.PointToClient(panel.PointToScreen(Drawing.Point.Empty)).X
            For Each name As String In {"cbtChangeComponent", "txtDescription", "txtlblReportedBy"}
                Dim field As Control = dialog.Controls.Find(name, True).Single()
                Dim right As Integer = dialog.PointToClient(field.PointToScreen(New Drawing.Point(field.Width, 0))).X
                Assert.True(right <= panelLeft AndAlso right <= dialog.ClientSize.Width, name & " ends at " & right & ", the panel starts at " & panelLeft)
            Next
        End Using
        Db.System.ManageFrame("Close", "JREPDLG" & Db.Vessel.ItemStamp, 1, "New")
    End Sub

    ''' <summary>A job of component 111 saved with an Internal advanced report of the title: the program's advanced report
    ''' form saved to a file as its layout and enclosed.</summary>
    Private Function JobWithInternalAdvancedReport(jobTitle As String, reportTitle As String) As clsMAJob
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim layout As String = IO.Path.Combine(Db.Folder, reportTitle & ".repx")
        Using form As New repARChild()
            form.SaveLayout(layout)
        End Using
        Assert.Equal(1, New clsMAAdvancedReport(cs) With {.AdvancedReportTitle = reportTitle, .AdvancedReportType = "Internal",
            .AdvancedReportFile = reportTitle & ".repx", .AdvancedReportXml = IO.File.ReadAllText(layout)}.UpdateNew())
        Dim job As New clsMAJob(New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage), cs, vcs) With {.JobTitle = jobTitle}
        job.SetJobNumber("", "Checking", False)
        job.GetAdvancedReportDataByTitle(reportTitle)
        Assert.Equal(1, job.UpdateNew())
        Return job
    End Function

    <Fact>
    Public Sub JobWithAnInternalAdvancedReportIsReported()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim job As clsMAJob = JobWithInternalAdvancedReport("Main engine measures", "Engine measures")
        ' The user's local application data, where the report dialog writes the filled-in form on its way to the database;
        ' the main window's events, loaded by its timer, which a report updates.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
        TestDatabases.Main.GetEvents()
        ' Edit job, Report; every field of the advanced report filled in, OK.
        Assert.True(Db.System.ManageFrame("Open", "JOBDLG" & Db.Vessel.ItemStamp, 2, "Edit"))
        Using dialog As New dlgJobNewEdit(New clsMAJob(job.ItemStamp, cs, vcs, True), Db.Vessel, "Edit", "ComponentsManager")
            dialog.Show()
            CType(dialog.Controls.Find("cbtReportJob", True).Single(), SimpleButton).PerformClick()
            Dim report As Form = dialog.OwnedForms.OfType(Of dlgJobReportNewEdit).Single()
            Dim fields As Control = report.Controls.Find("docviewAdvancedReportEdit", True).Single().Controls.OfType(Of FlowLayoutPanel).Single()
            For i As Integer = 1 To fields.Controls.Count - 1
                If TypeOf fields.Controls(i) Is TextBox Then fields.Controls(i).Text = If(fields.Controls(i - 1).Text.Contains("Date"), "2026-03-01", "7")
            Next
            report.Controls.Find("txtDescription", True).Single().Text = "Measures taken at sea"
            CType(report.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
        End Using
        Db.System.ManageFrame("Close", "JOBDLG" & Db.Vessel.ItemStamp, 2, "Edit")
        ' The report's data are saved, one row a field, with the values typed.
        Dim saved As New clsMAAdvancedReportsDataList(job.GetLastReportItemStamp(), cs)
        Assert.Equal(32, saved.Count)
        Assert.Equal({"7", "7"}, {saved(saved.GetDataIndex("ENGPressure01Field")).ARSingle.ToString(), saved(saved.GetDataIndex("MeasurePlaceField")).ARString})
    End Sub

    <Fact>
    Public Sub JobReportWithARequiredFigureLeftEmptyIsRefused()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim job As clsMAJob = JobWithInternalAdvancedReport("Cylinder pressures", "Cylinder pressures")
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
        ' Edit job, Report; every field filled in but the first pressure, which must not be 0, left empty; OK.
        Assert.True(Db.System.ManageFrame("Open", "JOBDLG" & Db.Vessel.ItemStamp, 2, "Edit"))
        Using dialog As New dlgJobNewEdit(New clsMAJob(job.ItemStamp, cs, vcs, True), Db.Vessel, "Edit", "ComponentsManager")
            dialog.Show()
            CType(dialog.Controls.Find("cbtReportJob", True).Single(), SimpleButton).PerformClick()
            Dim report As Form = dialog.OwnedForms.OfType(Of dlgJobReportNewEdit).Single()
            Dim fields As Control = report.Controls.Find("docviewAdvancedReportEdit", True).Single().Controls.OfType(Of FlowLayoutPanel).Single()
            For i As Integer = 1 To fields.Controls.Count - 1
                If TypeOf fields.Controls(i) Is TextBox Then fields.Controls(i).Text =
                    If(fields.Controls(i - 1).Text = "ENGPressure01Field", "", If(fields.Controls(i - 1).Text.Contains("Date"), "2026-03-01", "7"))
            Next
            report.Controls.Find("txtDescription", True).Single().Text = "Pressures taken at sea"
            CType(report.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
            ' The report is refused with its message, not saved, and its dialog stays open with what was typed; Cancel.
            Assert.True(report.Visible)
            CType(report.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
        End Using
        Db.System.ManageFrame("Close", "JOBDLG" & Db.Vessel.ItemStamp, 2, "Edit")
        Assert.Equal("", job.GetLastReportItemStamp())
    End Sub

    <Fact>
    Public Sub JobLoadedByNumberTakesItsOwnAdvancedReport()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Assert.Equal(1, New clsMAAdvancedReport(cs) With {.AdvancedReportTitle = "Stern tube oil samples", .AdvancedReportType = "File",
            .AdvancedReportFile = "Stern tube oil samples.xlsx"}.UpdateNew())
        Dim job As New clsMAJob(New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage), cs, vcs) With {.JobTitle = "Stern tube oil sampling"}
        job.SetJobNumber("", "Checking", False)
        job.GetAdvancedReportDataByTitle("Stern tube oil samples")
        Assert.Equal(1, job.UpdateNew())
        ' A job without a layout, loaded by its number as the report dialog loads the job of a planned job's report.
        Dim loaded As New clsMAJob(cs, vcs, True, True)
        loaded.LoadByNumber(job.JobNumber, True)
        Assert.Equal({"Stern tube oil samples", "File"}, {loaded.AdvancedReportTitle, loaded.AdvancedReportType})
    End Sub

    <Fact>
    Public Sub LoggedReportsAdvancedReportNamesItsLayoutFile()
        Dim job As clsMAJob = JobWithInternalAdvancedReport("Boiler measures", "Boiler measures")
        Dim layout As String = New clsMAAdvancedReport(job.AdvancedReportItemStamp, Db.Vessel.DatabaseConnectionString).AdvancedReportXml
        ' A report of the job, its advanced report built as the job's report dialog builds it, with its layout as a stream.
        Dim logged As New clsMALogReportItem(Db.Vessel) With {.JobNumber = job.JobNumber, .JobTitle = job.JobTitle, .ComponentNumber = "111",
            .ReportSource = "Planned job", .AdvancedReportType = "Internal", .AdvancedReportXml = layout}
        Dim exported As String = IO.Path.Combine(Db.Folder, "boiler measures.csv")
        Using stream As New IO.MemoryStream(Text.Encoding.UTF8.GetBytes(layout)),
              report As New repAR("View", job.AdvancedReportItemStamp, logged, stream, Db.System.User, Db.Vessel)
            report.ExportToCsv(exported)
        End Using
        ' Its footer names the layout's file, as the advanced report's other builds do.
        Assert.Contains("Boiler measures.repx", IO.File.ReadAllText(exported))
    End Sub

    <Fact>
    Public Sub NewReportTakesACheckBoxInATableCellLeftClearInTheLastReport()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim job As clsMAJob = JobWithInternalAdvancedReport("Bilge alarm test", "Bilge alarms")
        ' The job's last report, with a check box of its form left clear.
        Dim last As New clsMALogReportItem(Db.Vessel) With {.JobNumber = job.JobNumber, .JobTitle = job.JobTitle, .ComponentNumber = "111",
            .ReportSource = "Planned job", .DateTime = New Date(2026, 3, 2, 10, 0, 0), .AdvancedReportType = "Internal", .AdvancedReportXml = "<Report />"}
        Assert.Equal(1, New clsMAAdvancedReportsData(cs) With {.LogReportItemStamp = last.ItemStamp, .ControlName = "AlarmSoundedCheck", .DataType = "Bit",
            .ARBit = False}.UpdateNew())
        Assert.Equal(1, last.UpdateNew())
        ' A new report's form, the check box ticked by its design in a container in a table cell, filled from the last report
        ' as a new report's form is: the box is cleared.
        Dim box As New DevExpress.XtraReports.UI.XRCheckBox With {.Name = "AlarmSoundedCheck", .Tag = "Bit", .Target = "LastReportData", .Checked = True}
        Dim cell As New DevExpress.XtraReports.UI.XRTableCell With {.Tag = "Container"}
        cell.Controls.Add(box)
        Dim row As New DevExpress.XtraReports.UI.XRTableRow
        row.Cells.Add(cell)
        Dim table As New DevExpress.XtraReports.UI.XRTable With {.Tag = "Table"}
        table.Rows.Add(row)
        Using form As New repARChild("New", New clsMALogReportItem(Db.Vessel) With {.JobNumber = job.JobNumber})
            form.Bands("Detail").Controls.Add(table)
            form.LoadLastReportData()
        End Using
        Assert.False(box.Checked)
    End Sub

    <Fact>
    Public Sub InternalReportMovedToAnotherDateTakesItsTrendRowWithIt()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        ' An Internal advanced report with a trend on one of its fields, and a job that it belongs to.
        Dim advanced As New clsMAAdvancedReport(cs) With {.AdvancedReportTitle = "Purifier measures", .AdvancedReportType = "Internal",
            .AdvancedReportFile = "Purifier measures.repx", .AdvancedReportXml = "<Report />"}
        Assert.Equal(1, advanced.UpdateNew())
        Dim trend As New clsMATrends(cs) With {.AdvancedReportItemStamp = advanced.ItemStamp, .IsInternal = True, .TrendTitle = "Bowl pressure",
            .TrendPointCell = "PressureField", .TrendUnitTitle = "bar"}
        Assert.Equal(1, trend.UpdateNew())
        Dim job As New clsMAJob(New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage), cs, vcs) With {.JobTitle = "Purifier measures"}
        job.SetJobNumber("", "Checking", False)
        job.GetAdvancedReportDataByTitle("Purifier measures")
        Assert.Equal(1, job.UpdateNew())
        ' Its report with the field filled in, saved as the report dialog saves it: the field's data, then the report.
        Dim report As New clsMALogReportItem(Db.Vessel) With {.JobNumber = job.JobNumber, .JobTitle = job.JobTitle, .ComponentNumber = "111",
            .ReportSource = "Planned job", .DateTime = New Date(2026, 3, 2, 10, 0, 0), .AdvancedReportType = "Internal", .AdvancedReportXml = "<Report />"}
        Assert.Equal(1, New clsMAAdvancedReportsData(cs) With {.LogReportItemStamp = report.ItemStamp, .ControlName = "PressureField", .DataType = "Single",
            .ARSingle = 7}.UpdateNew())
        Assert.Equal(1, report.UpdateNew())
        ' The report edited to the day before, its figures as they were: the trend row moves with it.
        report.DateTime = New Date(2026, 3, 1, 10, 0, 0)
        Assert.Equal(1, report.UpdateEdit())
        Assert.Equal({1, 0}, {New clsMATrendsReportsList(job.ItemStamp, report.DateTime, cs).Count, New clsMATrendsReportsList(job.ItemStamp, New Date(2026, 3, 2, 10, 0, 0), cs).Count})
    End Sub

    <Fact>
    Public Sub NewJobIsNumberedAfterAJobSavedMeanwhile()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim component As New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage)
        ' Two new jobs numbered before either is saved, a checking and an overhaul; each takes the next number when saved.
        Dim checking As New clsMAJob(component, cs, vcs) With {.JobTitle = "Fuel pump check"}
        checking.SetJobNumber("", "Checking", False)
        Dim overhaul As New clsMAJob(component, cs, vcs) With {.JobTitle = "Fuel pump overhaul"}
        overhaul.SetJobNumber("", "Overhaul", False)
        Assert.Equal(1, checking.UpdateNew())
        Assert.Equal(1, overhaul.UpdateNew())
        ' The next overhaul takes a number after both and is saved.
        Dim nextOverhaul As New clsMAJob(component, cs, vcs) With {.JobTitle = "Fuel valve overhaul"}
        nextOverhaul.SetJobNumber("", "Overhaul", False)
        Assert.Equal(1, nextOverhaul.UpdateNew())
        Assert.NotEqual(overhaul.JobNumber, nextOverhaul.JobNumber)
    End Sub

    <Fact>
    Public Sub NewLayoutIsNumberedAfterALayoutSavedMeanwhile()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        ' Two new layouts made before either is saved; each takes the next number of its letter when saved.
        Dim layouts = {"Boiler inspection", "Hatch cover inspection"}.Select(
            Function(t) New clsMAJobLayout(cs) With {.LayoutCodeName = "I", .LayoutTitle = t, .Department = "Deck", .PeriodType = "M", .Period = 6}).ToArray()
        Assert.Equal(1, layouts(0).UpdateNew())
        Assert.Equal(1, layouts(1).UpdateNew())
        ' A layout made after both takes a number of its own.
        Dim nextLayout As New clsMAJobLayout(cs) With {.LayoutCodeName = "I", .LayoutTitle = "Windlass brake inspection", .Department = "Deck", .PeriodType = "M", .Period = 6}
        Assert.Equal(1, nextLayout.UpdateNew())
        Assert.Equal(3, {layouts(0).LayoutCodeName, layouts(1).LayoutCodeName, nextLayout.LayoutCodeName}.Distinct().Count())
    End Sub

    <Fact>
    Public Sub ReminderWithNoTimeTickedListsJobsDueLater()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim job As New clsMAJob(New clsMAComponent("111", cs, False, vcs, Db.Vessel.VesselStatus.DBLanguage), cs, vcs) With {.JobTitle = "Lifeboat davit check"}
        job.SetJobNumber("", "Checking", False)
        job.DueDate = Date.Today.AddMonths(2)
        Assert.Equal(1, job.UpdateNew())
        ' The reminder's filter with Overdue, Today and Planned all unticked, all positions, job types and devices.
        Dim jobs As New clsMAJobList(False, False, False, False, "Days", 0, Date.Today, New ArrayList, New ArrayList, New ArrayList, New ArrayList, "", "",
            Db.Vessel.VesselStatus.DBLanguage, cs, vcs)
        Assert.Contains(job.JobNumber, jobs.Select(Function(j) j.JobNumber))
    End Sub

    <Fact>
    Public Sub TaskGroupNumberKeepsItsLeadingZero()
        Dim group As New clsTaskGroup With {.TaskNo = "01", .TaskName = "Safety group"}
        Assert.Equal(1, group.UpdateNew())
        Assert.Equal("01", New clsTaskGroup(group.ItemStamp, Db.System.VesselsConnectionString).TaskNo)
    End Sub

    <Fact>
    Public Sub UnsavedNewDailyReportCloses()
        ' Opened as Daily reports > vessel opens it; Edit, New > Daily report, the master's name field focused.
        Dim frame As String = "DR" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        For Each key As String In {"dbgDocuments", "dbgDeliveries", "dbgStoppages"}
            Db.System.Frames(frame).ItemSelectedKeys.Add(key, New clsItemSelectedKey(key, "", False))
        Next
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using window As New frmVessel
            window.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            window.Show()
            For Each item As String In {"mnuEdit", "mnuNewDR"}
                CType(GetType(frmVessel).GetProperty(item, flags).GetValue(window), ToolStripMenuItem).PerformClick()
            Next
            Dim master As Control = window.Controls.Find("cmbMAName", True).Single()
            Assert.True(master.Focus())
            ' Close, answered Yes to "Daily report not updated! Close?", unloads the report.
            GetType(frmVessel).GetMethod("funUnloadGraphicLayer", flags).Invoke(window, Nothing)
            Assert.Empty(window.Controls.Find("cmbMAName", True))
        End Using
    End Sub

    <Fact>
    Public Sub EventsWindowListsTheProgramsEventsByTime()
        ' A job report that needs confirmation makes a "Report to confirm" event for the confirming position; three such
        ' events came today, earlier this week and last month.
        Dim report As New clsMALogReportItem(Db.Vessel) With {.JobNumber = "OE 09001", .JobTitle = "Purifier overhaul", .IsConfirmRequired = True}
        Assert.Equal(1, report.UpdateNew())
        Dim thisWeek As Date = If(Date.Today.DayOfWeek = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek, Date.Today.AddDays(1), Date.Today.AddDays(-1))
        For Each earlier As Date In {Date.Today, thisWeek, Date.Today.AddDays(-40)}
            Assert.Equal(1, New clsInfoPanelEvent With {.TimeStamp = earlier.AddHours(9), .EventName = "Report to confirm", .VesselName = Db.Vessel.VesselName,
                .EventDescription = "Report to confirm by: " & earlier.ToString("yyyy-MM-dd"), .UsersInterested = "+All"}.UpdateNew())
        Next
        ' General > New events, Show all.
        Assert.True(Db.System.ManageFrame("Open", "EventsManager", 1, "View"))
        Db.System.Frames("EventsManager").ItemSelectedKeys.Add("dbgEvents", New clsItemSelectedKey("dbgEvents", "", False))
        Using window As New frmEventsManager("ma", Db.System.User.UserSignature, "Voyager")
            window.Show()
            CType(window.Controls.Find("cbtShowAll", True).Single(), SimpleButton).PerformClick()
            Dim grid As DevExpress.XtraGrid.GridControl = window.Controls.Find("gridEvents", True).Single()
            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView = grid.MainView
            ' The rows are grouped by their Time (Today, This week, Earlier), and each shows its Event date.
            Dim listed = Enumerable.Range(0, view.RowCount).Select(Function(i) CStr(view.GetRowCellValue(i, "colMyTimeGroup")) & " " & CStr(view.GetRowCellValue(i, "EventDescription"))).ToList()
            Dim today As Integer = listed.IndexOf("Today Report to confirm by: OE 09001 Purifier overhaul")
            Assert.InRange(today, 0, listed.IndexOf("This week Report to confirm by: " & thisWeek.ToString("yyyy-MM-dd")) - 1)
            Assert.InRange(listed.IndexOf("This week Report to confirm by: " & thisWeek.ToString("yyyy-MM-dd")), 0, listed.IndexOf("Earlier Report to confirm by: " & Date.Today.AddDays(-40).ToString("yyyy-MM-dd")) - 1)
            Dim table As DataGridView = grid.Controls.OfType(Of DataGridView).Single()
            Dim dateColumn As DataGridViewColumn = table.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Event date")
            ' The Event date sets no format: it shows as its default editor, a date editor, shows it (the short date).
            Assert.Equal(Date.Today.ToShortDateString(), CStr(table.Rows(today).Cells(dateColumn.Index).FormattedValue))
            ' Each row draws its own description on its line below its group's caption, the rows of one group too.
            Dim column As Integer = table.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Event description").Index
            Using picture As New Drawing.Bitmap(table.Width, table.Height)
                table.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, table.Size))
                For row As Integer = 0 To table.RowCount - 1
                    Dim cell As Drawing.Rectangle = table.GetCellDisplayRectangle(column, row, False)
                    Dim line As New Drawing.Rectangle(cell.X + 2, cell.Bottom - table.RowTemplate.Height + 2, 150, table.RowTemplate.Height - 4)
                    Dim ground As Drawing.Color = picture.GetPixel(line.X, line.Y)
                    Dim drawn As Boolean = Enumerable.Range(0, line.Width * line.Height).Any(Function(i) picture.GetPixel(line.X + i Mod line.Width, line.Y + i \ line.Width) <> ground)
                    Assert.True(drawn, listed(row) & " not drawn in " & line.ToString())
                Next
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SidePanelShowsNoOrdersBannerWithoutOrders()
        ' The main window's events timer loads the events and fills its side panel; no order waits for approval.
        Dim main As frmZALVINIA = TestDatabases.Main
        main.GetEvents()
        main.ShowEvents()
        ' The banner's own visibility: Visible also asks the main window, which shows after the login.
        Dim banner As Control = main.Controls.Find("memoMonit", True).Single()
        Assert.False(CBool(GetType(Control).GetField("is_visible", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(banner)))
    End Sub

    <Fact>
    Public Sub ServerCheckSetsTheStatusBarOnTheWindowsThread()
        ' The main window's server connection worker, as its timer starts it every 30 s once the window is made, with the
        ' window's status strip shown (here in a window of its own, put back after): the strip is redrawn for the item's
        ' new image on the window's thread alone, not on the worker's while the window paints it, and the item finds the
        ' server, whose login the check opens without naming a database.
        Dim main As frmZALVINIA = TestDatabases.Main, handle As IntPtr = main.Handle, threads As New List(Of Integer)
        Dim strip As StatusStrip = main.Controls.Find("sbarStatus", True).Single()
        Dim worker As Global.System.ComponentModel.BackgroundWorker = GetType(frmZALVINIA).GetProperty("backwServerConnection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
        AddHandler strip.Invalidated, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
        Using window As New Form With {.ClientSize = strip.Size}
            window.Controls.Add(strip)
            window.Show()
            worker.RunWorkerAsync()
            Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                         Application.DoEvents()
                                                         Return Not worker.IsBusy
                                                     End Function, 10000))
            main.Controls.Add(strip)
        End Using
        Assert.Equal("Server connection - available", strip.Items("itmServerConnection").ToolTipText)
        Assert.All(threads, Sub(thread) Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, thread))
    End Sub

    <Fact>
    Public Sub OptionsShowTheSavedDefaultCurrency()
        ' The default order currency as the Options' Update saves it and the program reads it at its start.
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Orders").SetValue("DefaultCurrency", "EUR")
        ' General > Options as the main window opens it, then Cancel.
        Assert.True(Db.System.ManageFrame("Open", "Options", 1, "View"))
        Dim options As New dlgOptions With {.flagOpenFrom = "MainWindow"}
        options.Show()
        Assert.Equal("EUR", options.Controls.Find("cmbDefaultCurrency", True).Single().Text)
        CType(options.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
    End Sub

    <Fact>
    Public Sub OptionsTestModeTickedAndUntickedTwice()
        ' General > Options as the main window opens it, its Test mode ticked and unticked twice in a row: the second
        ' untick comes while the events worker that the first one started is still busy, then Cancel.
        Dim main As frmZALVINIA = TestDatabases.Main
        Dim worker As Global.System.ComponentModel.BackgroundWorker = GetType(frmZALVINIA).GetProperty("backwGetEvents", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
        Assert.True(Db.System.ManageFrame("Open", "Options", 1, "View"))
        Dim options As New dlgOptions With {.flagOpenFrom = "MainWindow"}
        options.Show()
        Dim testMode As CheckEdit = options.Controls.Find("chkTestMode", True).Single()
        Try
            Assert.Empty(Faults(Sub()
                                    For Each ticked As Boolean In {True, False, True, False}
                                        testMode.Checked = ticked
                                    Next
                                End Sub))
            Assert.False(Db.System.IsTestMode)
        Finally
            CType(options.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
            Assert.True(Threading.SpinWait.SpinUntil(Function()
                                                         Application.DoEvents()
                                                         Return Not worker.IsBusy
                                                     End Function, 30000))
            ' The main window's timers that the untick started, stopped again for the other tests, as the window starts
            ' them only once it is shown.
            For Each timer As String In {"timInternetConnection", "timServerConnection", "timGetEvents", "timNewVersion", "timRemoteCommands"}
                CType(GetType(frmZALVINIA).GetProperty(timer, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), Timer).Enabled = False
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ComponentsManagerClosesOnANewVesselDatabase()
        ' Opened as Components > vessel opens it; its tree starts on a group, so a click into its lists has a component.
        Dim frame As String = "COMP" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        For Each key As String In {"treelistComponents", "gridJobs", "gridWorkOrders", "gridRequisitionOrders", "gridParts"}
            Db.System.Frames(frame).ItemSelectedKeys.Add(key, New clsItemSelectedKey(key, "", False))
        Next
        Dim manager As New frmComponentsManager(New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection))
        manager.Show()
        Assert.NotNull(CType(manager.Controls.Find("treelistComponents", True).Single(), DevExpress.XtraTreeList.TreeList).FocusedNode)
        ' Ctrl+F4 closes it.
        Assert.Empty(Faults(AddressOf manager.Close))
        Assert.True(manager.IsDisposed)
    End Sub

    <Fact>
    Public Sub TaskIsSavedReopenedAndItsRealizationReported()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString, path As String = Db.Vessel.VesselPaths.VesselPathCollection(2).Path
        ' The master's position and a private layout with one realization, made as their managers make them.
        Assert.Equal(1, New clsPosition With {.PositionPolish = "Master", .PositionEnglish = "Master", .Prefix = "ma"}.UpdateNew())
        Dim layout As New clsTaskLayout With {.TaskNo = "0901", .TaskName = "Hatch inspection", .TaskDescription = "Hatch covers"}
        layout.TaskString = layout.TaskLayoutToString(New structTaskLayoutFromString With {.CreatorsNumber = 1, .ReceiversNumber = 1, .PrivateTask = True})
        Assert.Equal(1, layout.UpdateNew())
        ' Saved as the New task dialog saves it, its realization given to the master, and forwarded to realization.
        Dim task As New clsTAHeader(Db.Vessel, "", Db.System.DBSystem, cs, vcs, path)
        task.ChangeLayoutByName(layout.TaskName)
        task.Title = "Hatch covers" : task.Description = "Inspect the hatch covers"
        With task.TAItems.TAItemsCollection(1)
            .OwnerPosition = "ma" : .OwnerPositionDisplayed = "Master" : .OwnerSignature = Db.System.User.UserSignature
        End With
        Assert.Equal(1, task.Update(Db.System.DBSystem, True, ""))
        Assert.Equal(1, New clsTAHeader(Db.Vessel, task.ItemStamp, path, cs, vcs).ForwardToRealization(Db.System.DBSystem))
        ' Tasks > Tasks, as its menu opens it: the manager lists the task, focused, and sets up its buttons.
        Assert.True(Db.System.ManageFrame("Open", "TasksManager", 1, "View"))
        Db.System.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", "", False))
        Using manager As New frmTasksManager With {.flagOpenFrom = "Voyager"}
            manager.Show()
            Dim edit As SimpleButton = manager.Controls.Find("cbtEditTask", True).Single()
            Assert.True(edit.Enabled)
            ' Edit task: a click on the creation row, then on the realization row's Edit, which reports it completed.
            Dim clicked As Boolean, reported As Boolean
            Using timer As New Timer With {.Interval = 200}
                AddHandler timer.Tick, Sub()
                                           Dim item As dlgTaskItemNewEdit = Application.OpenForms.OfType(Of dlgTaskItemNewEdit).FirstOrDefault()
                                           Dim dialog As dlgTaskNewEdit = Application.OpenForms.OfType(Of dlgTaskNewEdit).FirstOrDefault()
                                           If item IsNot Nothing AndAlso reported Then
                                               item.Close()
                                           ElseIf item IsNot Nothing Then
                                               reported = True
                                               CType(item.Controls.Find("chkIsCompleted", True).Single(), CheckEdit).Checked = True
                                               item.Controls.Find("txtTaskItemComments", True).Single().Text = "Hatch covers tight"
                                               CType(item.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                                           ElseIf dialog IsNot Nothing AndAlso Not clicked Then
                                               clicked = True
                                               Dim grid As DataGridView = dialog.Controls.Find("dbgTaskItems", True).Single()
                                               ClickCell(grid, 0, grid.Columns("OwnerType").Index)
                                               ClickCell(grid, 1, grid.Columns("EditTaskItem").Index)
                                           ElseIf dialog IsNot Nothing Then
                                               timer.Stop()
                                               dialog.Close()
                                           End If
                                       End Sub
                timer.Start()
                Assert.Empty(Faults(AddressOf edit.PerformClick))
            End Using
            Assert.True(reported)
            manager.Close()
        End Using
        Dim saved As New clsTAHeader(Db.Vessel, task.ItemStamp, path, cs, vcs)
        Assert.Equal({"Completed", "Completed", "Hatch covers tight"}, {saved.Status, saved.TAItems.TAItemsCollection(1).Status, saved.TAItems.TAItemsCollection(1).Comments})
    End Sub

    <Fact>
    Public Sub TaskOfAStampNotStoredTakesADocument()
        ' Opened by a stamp that no stored task has, the task takes a document as the task's document dialog adds it.
        Dim task As New clsTAHeader(Db.Vessel, Guid.NewGuid.ToString, Db.Vessel.VesselPaths.VesselPathCollection(2).Path, Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString)
        Dim link As String = task.NewDocument("")
        Assert.Equal(task.ItemStamp, task.TADocuments.TADocumentsCollection(link).TaskItemStamp)
    End Sub

    <Fact>
    Public Sub TaskPrintoutComesToTheFront()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString, path As String = Db.Vessel.VesselPaths.VesselPathCollection(2).Path
        ' A task of a private layout, saved as the New task dialog saves it.
        Dim layout As New clsTaskLayout With {.TaskNo = "0902", .TaskName = "Davits inspection", .TaskDescription = "Lifeboat davits"}
        layout.TaskString = layout.TaskLayoutToString(New structTaskLayoutFromString With {.CreatorsNumber = 1, .ReceiversNumber = 1, .PrivateTask = True})
        Assert.Equal(1, layout.UpdateNew())
        Dim task As New clsTAHeader(Db.Vessel, "", Db.System.DBSystem, cs, vcs, path)
        task.ChangeLayoutByName(layout.TaskName)
        task.Title = "Davits"
        Assert.Equal(1, task.Update(Db.System.DBSystem, True, ""))
        ' Under the start's window manager, Tasks > Tasks, Edit task: the realization row's Edit, its dialog closed, then
        ' Print task.
        Assert.True(Db.System.ManageFrame("Open", "TasksManager", 1, "View"))
        Db.System.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", "", False))
        Dim manager As Process = Db.StartWindowManager(), printout As Form = Nothing, active As Form = Nothing, edited As Boolean
        Try
            Using tasks As New frmTasksManager With {.flagOpenFrom = "Voyager"}, user As New Timer With {.Interval = 1000}
                tasks.Show()
                AddHandler user.Tick, Sub()
                                          Dim dialog As dlgTaskNewEdit = Application.OpenForms.OfType(Of dlgTaskNewEdit).FirstOrDefault()
                                          Dim item As dlgTaskItemNewEdit = Application.OpenForms.OfType(Of dlgTaskItemNewEdit).FirstOrDefault()
                                          If item IsNot Nothing Then
                                              item.Close()
                                          ElseIf Not edited Then
                                              edited = True
                                              Dim grid As DataGridView = dialog.Controls.Find("dbgTaskItems", True).Single()
                                              ClickCell(grid, 1, grid.Columns("EditTaskItem").Index)
                                          ElseIf printout Is Nothing Then
                                              CType(dialog.Controls.Find("cbtPrint", True).Single(), SimpleButton).PerformClick()
                                              printout = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text.EndsWith(" - printout"))
                                          Else
                                              ' A second later the printout is the window with the focus.
                                              user.Stop()
                                              active = Form.ActiveForm
                                              printout.Close()
                                              dialog.Close()
                                          End If
                                      End Sub
                user.Start()
                CType(tasks.Controls.Find("cbtEditTask", True).Single(), SimpleButton).PerformClick()
                tasks.Close()
            End Using
        Finally
            manager.Kill()
        End Try
        Assert.Same(printout, active)
    End Sub

    <Fact>
    Public Sub TaskCreatedLaterInItsDayIsListedAmongTheActiveTasks()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString, path As String = Db.Vessel.VesselPaths.VesselPathCollection(2).Path
        ' A task saved as the New task dialog saves it, its creation stamped today at 10:00 as the table's default
        ' stamps a row, the latest of the vessel's tasks.
        Dim layout As New clsTaskLayout With {.TaskNo = "0903", .TaskName = "Bilge alarms test", .TaskDescription = "Bilge alarms"}
        layout.TaskString = layout.TaskLayoutToString(New structTaskLayoutFromString With {.CreatorsNumber = 1, .ReceiversNumber = 1})
        Assert.Equal(1, layout.UpdateNew())
        Dim task As New clsTAHeader(Db.Vessel, "", Db.System.DBSystem, cs, vcs, path)
        task.ChangeLayoutByName(layout.TaskName)
        task.Title = "Bilge alarms" : task.DateCreated = Date.Today.AddHours(10)
        Assert.Equal(1, task.Update(Db.System.DBSystem, True, ""))
        ' Tasks > Tasks, then Show all active tasks, which runs up to the latest creation day: the task is listed.
        Assert.True(Db.System.ManageFrame("Open", "TasksManager", 1, "View"))
        Db.System.Frames("TasksManager").ItemSelectedKeys.Add("dbgTasks", New clsItemSelectedKey("dbgTasks", "", False))
        Using manager As New frmTasksManager With {.flagOpenFrom = "Voyager"}
            manager.Show()
            CType(manager.Controls.Find("cbtShowAllActiveTasks", True).Single(), SimpleButton).PerformClick()
            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView = CType(CType(manager.Controls.Find("dbgTasks", True).Single(), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
            Assert.Contains(task.ItemStamp, Enumerable.Range(0, view.RowCount).Select(Function(r) CStr(view.GetRowCellValue(r, "ItemStamp"))))
            manager.Close()
        End Using
    End Sub

    ''' <summary>Runs the job, which opens the program's print preview, then the preview's Print, the print dialog answered
    ''' with OK on the printer of print-server.sh, and closes the preview. What the printed PDF holds, without white
    ''' space.</summary>
    Private Function PrintedFromPreview(job As Action) As String
        Dim clicked As Boolean
        Return Db.PrintedText(Sub()
                                  Using timer As New Timer With {.Interval = 200}
                                      AddHandler timer.Tick, Sub()
                                                                 Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Print")
                                                                 ' The preview once its first paint has drawn and counted its pages, as a user sees them before Print. A Print
                                                                 ' before that left the drawing to a paint under the print dialog, which put the preview's controller back on the
                                                                 ' document: the print went into the preview, disposing the pages it shows, and never reached the printer.
                                                                 Dim preview As frmPrintPreview = Application.OpenForms.OfType(Of frmPrintPreview).FirstOrDefault(
                                                                     Function(f) CType(f.Controls.Find("ssPrintStatus", True).Single(), StatusStrip).Items("ssPrintStatusPageNoTotal").Text <> "0")
                                                                 If dialog IsNot Nothing Then
                                                                     CType(dialog.AcceptButton, Button).PerformClick()
                                                                 ElseIf preview IsNot Nothing AndAlso Not clicked Then
                                                                     clicked = True
                                                                     ' Clicked after this tick, so that the timer answers the print dialog that it opens.
                                                                     Dim print As ToolStripItem = CType(preview.Controls.Find("tsPrintMenu", True).Single(), ToolStrip).Items("tsbtnPrint")
                                                                     preview.BeginInvoke(New MethodInvoker(AddressOf print.PerformClick))
                                                                 ElseIf preview IsNot Nothing Then
                                                                     preview.Close()
                                                                 End If
                                                             End Sub
                                      timer.Start()
                                      Assert.Empty(Faults(job))
                                  End Using
                              End Sub)
    End Function

    <Fact>
    Public Sub UserPrintoutReachesThePrinterWhole()
        ' General > Users, the master's Edit, Print, and Print in its preview.
        Using dialog As New dlgUserNewEdit("Edit", "U0001", Db.System.VoyagerdataConnectionString)
            dialog.Show()
            Dim print As SimpleButton = dialog.Controls.Find("cbtPrint", True).Single()
            Dim printed As String = PrintedFromPreview(AddressOf print.PerformClick)
            ' The date at the right margin, the longest line and the last one, each whole.
            For Each line As String In {Date.Today.ToShortDateString(), "Note: VOYAGER users are defined by system administrators. New defined users are not activated",
                                        "6. Succesfully loaded user can login to VOYAGER system."}
                Assert.Contains(line.Replace(" ", ""), printed)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NewEventsPrintoutReachesThePrinterWhole()
        ' Two events of the main window's side panel, the first one's tile, its Print, and Print in its preview.
        Dim main As frmZALVINIA = TestDatabases.Main
        main.EventsSideList.Clear()
        For Each description As String In {"Safety Management Certificate issued by the flag state administration for the Training Vessel, version 02",
                                           "International Oil Pollution Prevention Certificate renewed after the annual survey at the yard"}
            main.EventsSideList.Add(New clsInfoPanelEvent With {.EventName = "New work order", .EventDescription = description, .VesselName = Db.Vessel.VesselName, .VesselIMONo = Db.Vessel.VesselIMONo})
        Next
        Try
            Dim print As SimpleButton = New ctrlEventControl(main.EventsSideList(0)).Controls.Find("cbtPrintEvents", True).Single()
            Dim printed As String = PrintedFromPreview(AddressOf print.PerformClick)
            ' Each event's row whole: its vessel, name and date, and its description wrapped in the last column.
            For Each listed As clsInfoPanelEvent In main.EventsSideList
                Assert.Contains((listed.VesselName & listed.EventName & listed.TimeStamp.ToShortDateString() & listed.EventDescription).Replace(" ", ""), printed)
            Next
        Finally
            main.EventsSideList.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub TaskSheetPrintoutReachesThePrinterWhole()
        ' A task sheet of several pages: its involved table ends on the first page, where its enclosures begin; they go on
        ' to the second, where its documents begin and go on to the pages after.
        Dim involved(4, 19) As String, enclosures(0, 59) As String, documents(0, 119) As String
        For row As Integer = 0 To 19
            For column As Integer = 0 To 4
                involved(column, row) = "Involved-" & row.ToString("00") & "-" & column
            Next
        Next
        For row As Integer = 0 To 59
            enclosures(0, row) = "Enclosure-" & row.ToString("00")
        Next
        For row As Integer = 0 To 119
            documents(0, row) = "Document-" & row.ToString("000")
        Next
        ' Its description of 200 lines, taller than a whole page.
        Dim description As String = String.Join(vbLf, Enumerable.Range(0, 200).Select(Function(line) "Description-" & line.ToString("000")))
        ' Its preview, and Print in it.
        Dim printed As String = PrintedFromPreview(Sub()
                                                       Using preview As New frmPrintPreview With {.flgCaller = "TaskNewEdit", .flgVesselItemStamp = Db.Vessel.ItemStamp,
                                                           .PrintTableTaskNewEditInvolved = involved, .PrintTableTaskNewEditEnclosures = enclosures, .PrintTableTaskNewEditDocuments = documents}
                                                           For i As Integer = 0 To 12
                                                               preview.PrintDataTaskNewEdit(i) = "Field-" & i.ToString("00")
                                                           Next
                                                           preview.PrintDataTaskNewEdit(11) = description
                                                           ' Pages that never end are cut short by emptying the description once the preview counts 50,
                                                           ' so that the test fails in place of hanging.
                                                           Dim pages As ToolStripItem = CType(preview.Controls.Find("ssPrintStatus", True).Single(), StatusStrip).Items("ssPrintStatusPageNoTotal")
                                                           Dim shown As Boolean
                                                           Dim watch As New Threading.Thread(Sub()
                                                                                                 If Threading.SpinWait.SpinUntil(Function() shown OrElse Val(pages.Text) > 50, 120000) AndAlso Not shown Then preview.PrintDataTaskNewEdit(11) = ""
                                                                                             End Sub) With {.IsBackground = True}
                                                           watch.Start()
                                                           preview.ShowDialog()
                                                           shown = True
                                                       End Using
                                                   End Sub)
        ' Each row of each table, once.
        For Each cell As String In involved.Cast(Of String).Concat(enclosures.Cast(Of String)).Concat(documents.Cast(Of String))
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(printed, cell).Count)
        Next
        ' The description from its first line, cut at the foot of its page, and the comments after it.
        Assert.Contains("Description-000Description-001", printed)
        Assert.Contains("Field-12", printed)
    End Sub

    <Fact>
    Public Sub OptimizerPassageKeepsItsFuelsInTheOrderOfItsFuelTypes()
        ' A passage whose main engine burnt MGO alone, its fuel types HFO and MGO, as the optimizer makes it.
        Try
            Db.Run("VSL001", "INSERT INTO DRFuelOperation (ItemStamp, OperationDate, OperationKind, FuelName, DeviceName, Quantity, IsDeleted) " &
                "VALUES ('MF-OPTI', '2011-03-01 12:00:00.000', 'C', 'MGO', 'ME1', 25, 0)")
            Dim passage As New clsOPTIPoint(Db.Vessel.VesselName, New ArrayList From {"HFO", "MGO"}, #3/1/2011#, #3/2/2011#, 240, 20, 0, 7.6, 7.6, Db.Vessel.DatabaseConnectionString)
            Assert.Equal({0.0F, 25.0F}, passage.FuelsConsumedMEArr.Cast(Of Single))
        Finally
            Db.Run("VSL001", "DELETE FROM DRFuelOperation WHERE ItemStamp='MF-OPTI'")
        End Try
    End Sub

    <Fact>
    Public Sub OptimizerAveragesThePassagesAtTheLargestMeanDraft()
        ' Passages at mean drafts of 7.62 and 7.90, averaged in bands of 0.10 from 7.60, so 7.90 falls on a band's edge.
        Dim optimizer As New clsOPTIPoints(New ArrayList, 6, "0", "0", False, Date.Today, Date.Today)
        For Each draft As Single In {7.62F, 7.9F}
            optimizer.OPTIPoints.Add(New clsOPTIPoint(Db.Vessel.VesselName, New ArrayList, #3/1/2011#, #3/2/2011#, 240, 20, 0, draft, draft, ""))
        Next
        optimizer.CalculateOptimizationRezult("10", "10")
        Assert.Equal({7.6F, 7.9F}, optimizer.AveragedPoints.Cast(Of clsOPTIPointSingle).Select(Function(p) p.TmRangeFrom))
    End Sub

    <Fact>
    Public Sub OptimizerAveragesPassagesAtOneWeatherFactorToTheirMeanFuel()
        ' Three passages of one draft band at the same weather factor, burning 10, 12 and 14 a mile.
        Dim band As New clsOPTIPointsToAverage(7.6, 7.6, 7.7, 0)
        For Each fuel As Single In {10, 12, 14}
            band.PointsToAverage.Add(New clsOPTIPointSingle(7.62, 7.6, 7.6, 7.7, 0, 1.5, fuel))
        Next
        Assert.Equal(12.0F, band.AveragePoints().FuelSurveyCorrectionME1NM)
    End Sub

    <Fact>
    Public Sub OptimizerResultsWithNoVesselTickedAreNotReportedSaved()
        ' Opened as the main window's Optimizer menu opens it: the vessel ticked and its passages refreshed, the results
        ' handed back as the results table hands them back, then the vessel unticked and Save pressed.
        Assert.True(Db.System.ManageFrame("Open", "Optimizer", 1, "View"))
        Using optimizer As New dlgOptimizer(Db.System.Vessels)
            optimizer.Show()
            Dim vessel = CType(optimizer.Controls.Find("cmbVessels", True).Single(), CheckedComboBoxEdit).Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Single()
            vessel.CheckState = CheckState.Checked
            CType(optimizer.Controls.Find("cbtRefreshTable", True).Single(), SimpleButton).PerformClick()
            optimizer.OPTITms = New clsOPTITms(New ArrayList From {New clsOPTIPointSingle(7.62, 7.6, 7.6, 7.7, 0, 1.5, 12)})
            vessel.CheckState = CheckState.Unchecked
            CType(optimizer.Controls.Find("cbtSaveData", True).Single(), SimpleButton).PerformClick()
            ' Nothing was saved: closing still asks to close without saving.
            Assert.False(optimizer.flagCanClose)
            optimizer.flagCanClose = True
            optimizer.Close()
        End Using
    End Sub

    <Fact>
    Public Sub OptimizerSettingsThatCannotBeSavedLeaveTheSavedOnes()
        ' Settings saved, then settings saved again from a From date emptied in its editor, a date SQL Server cannot store.
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Try
            Assert.Equal(1, New clsOPTISettings With {.DateFrom = #1/1/2011#}.UpdateNew(cs, False))
            Assert.NotEqual(1, New clsOPTISettings With {.DateFrom = Date.MinValue}.UpdateNew(cs, False))
            Dim stored As New clsOPTISettings(cs)
            Assert.False(stored.IsEmpty)
            Assert.Equal(#1/1/2011#, stored.DateFrom)
        Finally
            Db.Run("VSL001", "DELETE FROM OPTSettings")
        End Try
    End Sub

    <Fact>
    Public Sub OptimizerTableThatCannotBeEmptiedIsNotReportedSaved()
        ' A mid draft table saved, then another saved while the stored rows cannot be deleted, as a lock on them refuses it.
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Try
            Assert.Equal(1, New clsOPTITms(New ArrayList From {New clsOPTIPointSingle(7.62, 7.6, 7.6, 7.7, 0, 1.5, 12)}).UpdateNew(cs))
            Db.Run("VSL001", "CREATE TRIGGER OPTDataLocked BEFORE DELETE ON OPTData BEGIN SELECT RAISE(ABORT, 'OPTData is locked'); END")
            Assert.NotEqual(1, New clsOPTITms(New ArrayList From {New clsOPTIPointSingle(8.12, 8.1, 8.1, 8.2, 0, 1.5, 12)}).UpdateNew(cs))
            ' The stored table stays whole, without the other's rows beside it.
            Assert.Equal({7.6F}, New clsOPTITms(cs).OPTITms.Cast(Of clsOPTITm).Select(Function(t) t.TmRangeFrom))
        Finally
            Db.Run("VSL001", "DROP TRIGGER IF EXISTS OPTDataLocked; DELETE FROM OPTData")
        End Try
    End Sub

    <Fact>
    Public Sub MaintenanceSummaryIsExportedWhereDatesHaveSlashes()
        ' The technical summary as the synchronization sends it, in a culture whose short dates read 3/14/2025.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim folder As String = Db.Vessel.VesselPaths.VesselPathCollection(5).Path, mail As String = Db.Vessel.VesselStatus.TechSuperintendentMail
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Db.Vessel.VesselStatus.TechSuperintendentMail = "technical@localhost"
        Try
            Db.Vessel.VesselStatus.SendEmailSummary("Technical", Db.Vessel)
            Assert.Single(IO.Directory.GetFiles(folder, "VSL001-Maintenance summary Technical *.pdf"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Db.Vessel.VesselStatus.TechSuperintendentMail = mail
        End Try
    End Sub

    <Fact>
    Public Sub AddressDialogStaysOpenWhenItsNumberWasTakenMeanwhile()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        ' Two New address dialogs, open side by side, predict the same number; the other one is saved first.
        Dim address As New clsMAAddress(cs) With {.IsAgent = True, .AddressTitle = "South Agency", .AddressLine = "Quay 2"}
        Assert.Equal(1, New clsMAAddress(cs) With {.IsAgent = True, .AddressTitle = "North Agency", .AddressLine = "Quay 1"}.UpdateNew(False))
        Assert.True(Db.System.ManageFrame("Open", "ADDRDLG" & Db.Vessel.ItemStamp, 2, "New"))
        Using dialog As New dlgAddressNewEdit(address, Db.Vessel, "New", "AddressesManager")
            dialog.Show()
            ' OK: "Address not added", and the entry stays for a new number.
            CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
            Assert.True(dialog.Visible)
            CType(dialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AddressGroupsChangedInEditAreDroppedByCancel()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Dim stored As New clsMAAddress(cs) With {.IsAgent = True, .AddressTitle = "West Agency", .AddressLine = "Quay 4"}
        stored.SetAddressNumber()
        Assert.Equal(1, stored.UpdateNew(False))
        ' Addresses > Edit, the address loaded as the manager loads it; its group changed from Agent to Vendor, which moves
        ' its number to the vendors' range; Cancel.
        Dim address As New clsMAAddress(cs, True)
        address.LoadByItemStamp(stored.ItemStamp)
        Assert.True(Db.System.ManageFrame("Open", "ADDRDLG" & Db.Vessel.ItemStamp, 2, "Edit"))
        Using dialog As New dlgAddressNewEdit(address, Db.Vessel, "Edit", "AddressesManager")
            dialog.Show()
            Dim groups As CheckedComboBoxEdit = CType(dialog.Controls.Find("cmbAddressGroup", True).Single(), CheckedComboBoxEdit)
            groups.ShowPopup()
            groups.Properties.Items("Agent").CheckState = CheckState.Unchecked
            groups.Properties.Items("Vendor").CheckState = CheckState.Checked
            groups.ClosePopup()
            Assert.NotEqual(stored.VOYAddressNumber, address.VOYAddressNumber)
            CType(dialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
        End Using
        Assert.True(address.IsAgent AndAlso Not address.IsVendor)
        Assert.Equal(stored.VOYAddressNumber, address.VOYAddressNumber)
    End Sub

    <Fact>
    Public Sub ConfigurationManagerLocksTheAutomationCodesRowWhileNoCodeIsStored()
        Dim vcs As String = Db.System.VesselsConnectionString
        ' A device stored and no automation code (the codes stored meanwhile are set aside and put back after).
        Dim device As New clsMADevice(vcs) With {.DeviceTitle = "Ballast pump"}
        Assert.Equal(1, device.UpdateNew())
        Db.Run("IXNOVO", "CREATE TABLE KeptCodes AS SELECT * FROM MAAutomationCodes; DELETE FROM MAAutomationCodes")
        Try
            ' General > Configuration manager: the automation codes row has nothing to save, the devices row has.
            Assert.True(Db.System.ManageFrame("Open", "ConfigurationManager", 1, "View"))
            Using dialog As New dlgConfigurationManager With {.VesselsConnectionString = vcs}
                dialog.Show()
                Application.DoEvents()
                Dim rows = CType(dialog.Controls.Find("dbgConfigurationToSave", True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)()
                Dim row = Function(name As String) rows.Single(Function(r) CStr(r.Cells("TableName").Value) = name)
                Assert.False(row("Devices").ReadOnly)
                Assert.True(row("AutomationCodes").ReadOnly)
                dialog.Close()
            End Using
        Finally
            Db.Run("IXNOVO", "INSERT INTO MAAutomationCodes SELECT * FROM KeptCodes; DROP TABLE KeptCodes")
        End Try
    End Sub

    <Fact>
    Public Sub AutomationCodeAndDeviceDialogsStayOpenOnAnEntryThatExists()
        Dim vcs As String = Db.System.VesselsConnectionString
        Assert.Equal(1, New clsMAAutomationCode(vcs) With {.AutomationCode = "FLS-01"}.UpdateNew())
        Assert.Equal(1, New clsMADevice(vcs) With {.DeviceTitle = "Fresh water pump"}.UpdateNew())
        ' Automation codes > New and Devices > New, the same code or title typed, OK: "Automation code already exists" and
        ' "Device already exists", and the entry stays to change.
        Assert.True(Db.System.ManageFrame("Open", "AUTODLG", 2, "New"))
        Using dialog As New dlgAutomationCodeNewEdit(New clsMAAutomationCode(vcs), vcs, "New", "AutomationCodesManager")
            StaysOpenAfterOK(dialog, "txtAutomationCode", "FLS-01")
        End Using
        Assert.True(Db.System.ManageFrame("Open", "DEVIDLG", 2, "New"))
        Using dialog As New dlgDeviceNewEdit(New clsMADevice(vcs), vcs, "New", "DevicesManager")
            StaysOpenAfterOK(dialog, "txtDeviceTitle", "Fresh water pump")
        End Using
    End Sub

    ''' <summary>Shows the dialog, types the text into its field, presses OK and sees the dialog still open; then Cancel.</summary>
    Private Shared Sub StaysOpenAfterOK(dialog As Form, field As String, text As String)
        dialog.Show()
        dialog.Controls.Find(field, True).Single().Text = text
        CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
        Assert.True(dialog.Visible)
        CType(dialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
    End Sub

    <Fact>
    Public Sub ConsumableDialogStaysOpenWhenItsConsumableWasDeletedMeanwhile()
        Dim vcs As String = Db.System.VesselsConnectionString
        ' A consumable of its group and unit, as the consumables manager lists it.
        Db.Run("IXNOVO", "INSERT INTO MAUnits (MAU_ItemStamp, MAU_UnitTitle, MAU_UnitTitleEng) VALUES ('MF-U1', 'szt', 'pcs')")
        Db.Run("IXNOVO", "INSERT INTO POConsumablesGroups (POG_ItemStamp, POG_GroupNumber, POG_GroupTitle) VALUES ('MF-G1', '91', 'Cleaning')")
        Db.Run("IXNOVO", "INSERT INTO POConsumables (PON_ItemStamp, PON_ConsumableNumber, PON_ConsumableTitle, PON_UnitItemStamp, PON_UnitPrice, PON_UnitPriceCurrency) " &
            "VALUES ('MF-C1', '91001', 'Rags', 'MF-U1', 2, 'EUR')")
        Try
            ' Edit, while another user deletes the consumable; OK: "Consumable not updated", and the entry stays.
            Assert.True(Db.System.ManageFrame("Open", "CONDLG", 2, "Edit"))
            Using dialog As New dlgConsumableNewEdit(New clsPOConsumable("MF-C1", vcs, Db.System.SystemLanguage), vcs, "Edit", "", Db.System.SystemLanguage)
                dialog.Show()
                Db.Run("IXNOVO", "DELETE FROM POConsumables WHERE PON_ItemStamp = 'MF-C1'")
                dialog.Controls.Find("txtConsumableTitle", True).Single().Text = "Cotton rags"
                CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                Assert.True(dialog.Visible)
                Assert.Equal("Cotton rags", dialog.Controls.Find("txtConsumableTitle", True).Single().Text)
                CType(dialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
            End Using
        Finally
            Db.Run("IXNOVO", "DELETE FROM POConsumablesGroups WHERE POG_ItemStamp = 'MF-G1'")
            Db.Run("IXNOVO", "DELETE FROM MAUnits WHERE MAU_ItemStamp = 'MF-U1'")
        End Try
    End Sub

    ''' <summary>The components manager opened as Components > vessel opens it, on the first group of its tree.</summary>
    Private Function OpenComponentsManager() As frmComponentsManager
        Dim frame As String = "COMP" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        For Each key As String In {"treelistComponents", "gridJobs", "gridWorkOrders", "gridRequisitionOrders", "gridParts"}
            Db.System.Frames(frame).ItemSelectedKeys.Add(key, New clsItemSelectedKey(key, "", False))
        Next
        Dim manager As New frmComponentsManager(New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection))
        manager.Show()
        Return manager
    End Function

    <Fact>
    Public Sub ComponentsManagerDrawingBoxEmptiedClearsThePicture()
        Dim manager As frmComponentsManager = OpenComponentsManager()
        Try
            ' The user types a letter into the drawing box and deletes it again: the box holds no drawing.
            Dim drawing As LookUpEdit = CType(manager.Controls.Find("cmbDrawing", True).Single(), LookUpEdit)
            Assert.Empty(Faults(Sub()
                                    drawing.MaskBox.Text = "x"
                                    drawing.MaskBox.Text = ""
                                    Application.DoEvents()
                                End Sub))
            Assert.Null(drawing.EditValue)
            Assert.Null(CType(manager.Controls.Find("picDrawing", True).Single(), PictureEdit).Image)
        Finally
            manager.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ComponentsTreeFontComesBackAfterItsThreeSizes()
        Dim manager As frmComponentsManager = OpenComponentsManager()
        Try
            Dim number As DevExpress.XtraTreeList.Columns.TreeListColumn = CType(manager.Controls.Find("treelistComponents", True).Single(), DevExpress.XtraTreeList.TreeList).Columns("ComponentNumber")
            Dim size As Single = number.AppearanceCell.Font.Size
            ' The size button pressed three times steps the tree's font through small, medium and big back to where it was.
            Dim sizeButton As SimpleButton = CType(manager.Controls.Find("cbtSmallBig", True).Single(), SimpleButton)
            For press As Integer = 1 To 3
                sizeButton.PerformClick()
            Next
            Assert.Equal(size, number.AppearanceCell.Font.Size, 2)
        Finally
            manager.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewDocumentVersionTakesTheNumberTyped()
        Dim enclosed As String = IO.Path.Combine(Db.Folder, "Garbage plan.txt")
        IO.File.WriteAllText(enclosed, "Garbage plan")
        ' The document dialog's New version: its proposed number changed to the one typed, a file enclosed, OK.
        Using owner As New dlgDocumentNewEdit With {.DocumentEdited = New clsDocument("Garbage plan", "Ship Master", Db.Vessel.DatabaseConnectionString)}
            Using dialog As New dlgDocumentVersionNewEdit With {.flagOpenMode = "New", .flagOpenFrom = "NewEditDelete", .flagIsLatestVersion = True,
                    .flagDocumentVersionItemStamp = "", .flagDocumentsPath = Db.Vessel.VesselPaths.VesselPathCollection(2).Path, .Owner = owner}
                dialog.Show()
                dialog.flagEnclosedFilePath = enclosed
                dialog.Controls.Find("txtDocumentVersionNumber", True).Single().Text = "Rev. A"
                CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                Assert.False(dialog.Visible)
            End Using
            With owner.DocumentEdited
                Assert.Equal("Rev. A", .DocumentsVersionsCollection(.LatestVersionItemStamp).VersionNumber)
                Assert.Equal("Rev. A", .VersionNumber)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub NewDocumentKeepsItsActiveRangeAcrossTheNewVersionDialog()
        ' Documents > New, as the documents manager opens it: a name, an active range ticked and dated, then New version,
        ' its dialog cancelled.
        Dim frame As String = "DODLG" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "New"))
        If Db.System.Frames(frame).ItemSelectedKeys.Count = 0 Then Db.System.Frames(frame).ItemSelectedKeys.Add("dbgDocumentVersions", New clsItemSelectedKey("dbgDocumentVersions", "", False))
        Dim versionDialog As dlgDocumentVersionNewEdit = Nothing
        Using dialog As New dlgDocumentNewEdit With {.flagOpenMode = "New", .flagOpenFrom = "DocumentManager", .flagOwnerVesselItemStamp = Db.Vessel.ItemStamp,
                .flagDocumentsPath = Db.Vessel.VesselPaths.VesselPathCollection(2).Path}
            dialog.DocumentEdited.Load("", Db.Vessel.DatabaseConnectionString)
            dialog.Show()
            dialog.Controls.Find("txtDocumentName", True).Single().Text = "Ballast water plan"
            CType(dialog.Controls.Find("chkIsActiveInDateRange", True).Single(), CheckEdit).Checked = True
            CType(dialog.Controls.Find("dtpFromDate", True).Single(), DateEdit).DateTime = New Date(2026, 3, 1)
            CType(dialog.Controls.Find("dtpToDate", True).Single(), DateEdit).DateTime = New Date(2026, 9, 30)
            Using user As New Timer With {.Interval = 200}
                AddHandler user.Tick, Sub()
                                          versionDialog = Application.OpenForms.OfType(Of dlgDocumentVersionNewEdit).FirstOrDefault(Function(f) f.Visible)
                                          If versionDialog IsNot Nothing Then
                                              user.Stop()
                                              CType(versionDialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
                                          End If
                                      End Sub
                user.Start()
                Assert.Empty(Faults(AddressOf CType(dialog.Controls.Find("cbtNew", True).Single(), SimpleButton).PerformClick))
            End Using
            Assert.NotNull(versionDialog)
            versionDialog.Dispose()
            ' Back in the document dialog, the range is still the one set.
            Assert.True(CType(dialog.Controls.Find("chkIsActiveInDateRange", True).Single(), CheckEdit).Checked)
            Assert.Equal(New Date(2026, 3, 1), CType(dialog.Controls.Find("dtpFromDate", True).Single(), DateEdit).DateTime.Date)
            Assert.Equal(New Date(2026, 9, 30), CType(dialog.Controls.Find("dtpToDate", True).Single(), DateEdit).DateTime.Date)
            dialog.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DocumentsManagerFindsByNameTheDocumentsVersionedTodayAndKeepsTheSearchAfterAnEdit()
        ' Three documents saved now, versioned at this time of day, the newest of the vessel's.
        For Each name As String In {"Fire plan", "Fire drill list", "Mooring plan"}
            Assert.Equal(1, New clsDocument(name, "Ship Master", Db.Vessel.DatabaseConnectionString) With {.GenerationDateTime = Date.Now, .VersionNumber = "1"}.UpdateNew())
        Next
        ' Opened as its menu opens it; "Fire" searched by name: both are listed. Fire plan clicked, Edit, OK.
        Dim frame As String = "DOMAN" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "View")
        If Db.System.Frames(frame).ItemSelectedKeys.Count = 0 Then Db.System.Frames(frame).ItemSelectedKeys.Add("dbgDocuments", New clsItemSelectedKey("dbgDocuments", "", False))
        Using manager As New frmDocumentsManager
            manager.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            manager.Show()
            Dim name As ComboBoxEdit = CType(manager.Controls.Find("cmbDocName", True).Single(), ComboBoxEdit)
            name.Text = "Fire"
            name.PerformClick(name.Properties.Buttons(0))
            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView = CType(CType(manager.Controls.Find("dbgDocuments", True).Single(), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
            Dim listed = Function() Enumerable.Range(0, view.RowCount).Select(Function(r) CStr(view.GetRowCellValue(r, "DocumentName"))).ToArray()
            Assert.Equal({"Fire drill list", "Fire plan"}, listed())
            view.FocusedRowHandle = Array.IndexOf(listed(), "Fire plan")
            Using user As New Timer With {.Interval = 100}
                AddHandler user.Tick, Sub()
                                          For Each dialog As dlgDocumentNewEdit In Application.OpenForms.OfType(Of dlgDocumentNewEdit).Where(Function(f) f.Visible).ToArray()
                                              user.Stop()
                                              CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                                          Next
                                      End Sub
                user.Start()
                CType(manager.Controls.Find("cbtEditDocument", True).Single(), SimpleButton).PerformClick()
            End Using
            ' Saved, the document is listed again under the search, the other documents left out.
            Assert.Equal({"Fire drill list", "Fire plan"}, listed())
        End Using
    End Sub

    <Fact>
    Public Sub ConsumablesOutOfStockTransactionOpensForEditing()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        ' Four rags taken out of stock, as a requisition order's consumable logs them.
        Dim taken As New clsMALogTransactionItem(cs) With {.ComponentNumber = "Consumable", .ComponentTitle = "Rags", .Operation = "C", .Quantity = 4,
            .LogUserName = Db.System.User.UserSignature, .DateTime = Date.Today}
        Assert.Equal(1, taken.UpdateNew())
        ' Opened as the transactions log's Edit opens it.
        Assert.True(Db.System.ManageFrame("Open", "TRANDLG" & Db.Vessel.ItemStamp, 1, "Edit"))
        Using dialog As New dlgTransactionEditView(New clsMALogTransactionItem(taken.ItemStamp, cs, False), Db.Vessel, "Edit")
            Assert.Empty(Faults(AddressOf dialog.Show))
            Assert.True(dialog.Visible)
            Assert.Equal(4D, CType(dialog.Controls.Find("spinQuantity", True).Single(), SpinEdit).Value)
            CType(dialog.Controls.Find("cbtCancel", True).Single(), SimpleButton).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub FiledTransferSavedAgainStaysFiled()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        ' A part of which 2 are in stock, after 5 went to the dock's stores with return, 3 came back and the transfer was filed
        ' (its Return completed box ticked: the 2 not returned went out of stock).
        Dim tree As New clsMAComponentList(cs, vcs, language, False, False, False)
        Dim component As New clsMAComponent("511", tree.GetPredictedNewComponentNumber("511", cs), False, False, language, cs, vcs)
        component.ComponentNumber = component.ComponentNumberDefault
        Assert.Equal(1, component.UpdateNew())
        Dim part As New clsMAComponent(component.ComponentNumber, tree.GetPredictedNewPartNumber(component.ComponentNumber, cs), True, False, language, cs, vcs) With {.InStock = 2}
        part.ComponentNumber = part.ComponentNumberDefault
        Assert.Equal(1, part.UpdateNew())
        Db.Run("IXNOVO", "INSERT INTO MATransferLocations (TRL_ItemStamp, TRL_LocationVesselName, TRL_LocationVesselDepartment) VALUES ('MF-TL1', 'Dock', 'Stores')")
        Dim transfer As New clsMATransfer(part.ItemStamp, language, vcs, cs, Db.Vessel.VesselName, False) With {.LocationVesselNameTo = "Dock",
            .LocationVesselDepartmentTo = "Stores", .QuantityTransfered = 5, .QuantityReturned = 3, .Status = "Filed"}
        Assert.Equal(1, transfer.UpdateNew())
        Try
            ' Opened for editing as the transfer's event opens it, then OK.
            Assert.True(Db.System.ManageFrame("Open", "TRANDLG" & Db.Vessel.ItemStamp, 1, "Edit"))
            Using dialog As New dlgTransferPARTNewEdit(New clsMATransfer(transfer.ItemStamp, vcs, cs), Db.Vessel, "Edit", "AlertControl")
                dialog.Show()
                CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                Assert.False(dialog.Visible)
            End Using
            Assert.Equal("Filed", New clsMATransfer(transfer.ItemStamp, vcs, cs).Status)
            Assert.Equal(2, New clsMAComponent(part.ItemStamp, cs, vcs, language, True, True).InStock)
        Finally
            Db.Run("IXNOVO", "DELETE FROM MATransferLocations WHERE TRL_ItemStamp = 'MF-TL1'")
        End Try
    End Sub

    <Fact>
    Public Sub TaskGroupsStayUnderTheirHeadingsAfterANewHeading()
        ' The deck's heading and daily group, and an engine daily group whose heading is not made yet.
        For Each made As clsTaskGroup In {New clsTaskGroup With {.TaskNo = "1", .TaskName = "Deck"}, New clsTaskGroup With {.TaskNo = "11", .TaskName = "Deck daily"},
                                          New clsTaskGroup With {.TaskNo = "21", .TaskName = "Engine daily"}}
            Assert.Equal(1, made.UpdateNew())
        Next
        ' Tasks > Tasks groups, as its menu opens it; New, a common group 2 Engine, OK.
        Assert.True(Db.System.ManageFrame("Open", "TasksGroupsManager", 1, "View"))
        Db.System.Frames("TasksGroupsManager").ItemSelectedKeys.Add("lstTasksGroups", New clsItemSelectedKey("lstTasksGroups", "", False))
        Using manager As New frmTasksGroupsManager, user As New Timer With {.Interval = 200}
            manager.Show()
            Dim typed As Boolean
            AddHandler user.Tick, Sub()
                                      Dim dialog As dlgTaskGroupNewEdit = Application.OpenForms.OfType(Of dlgTaskGroupNewEdit).FirstOrDefault()
                                      If dialog IsNot Nothing AndAlso typed Then
                                          dialog.Close()
                                      ElseIf dialog IsNot Nothing Then
                                          typed = True
                                          dialog.Controls.Find("cmbTaskGroupType", True).Single().Text = "Common group"
                                          dialog.Controls.Find("txtTaskGroupNo", True).Single().Text = "2"
                                          dialog.Controls.Find("txtTaskGroupName", True).Single().Text = "Engine"
                                          CType(dialog.Controls.Find("cbtOK", True).Single(), SimpleButton).PerformClick()
                                      End If
                                  End Sub
            user.Start()
            Dim newGroup As SimpleButton = manager.Controls.Find("cbtNew", True).Single()
            Assert.Empty(Faults(AddressOf newGroup.PerformClick))
            user.Stop()
            ' The reloaded list has each heading once, and the engine daily group under the engine's.
            Dim list As ListView = manager.Controls.Find("lstTasksGroups", True).Single()
            Assert.Equal({"1 - Deck", "2 - Engine"}, list.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header))
            Assert.Equal("2 - Engine", list.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "21").Group.Header)
            manager.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TaskLayoutWithALetterPastedForItsReceiversStaysOpen()
        Assert.Equal(1, New clsTaskGroup With {.TaskNo = "13", .TaskName = "Deck hatches"}.UpdateNew())
        ' Tasks layouts > New: its title, description and group, and a letter pasted into the number of persons for
        ' realization (a paste passes the field's digits-only key filter); OK: "Number of persons for realization must be
        ' specified !", and the entry stays.
        Using dialog As New dlgTaskLayoutNewEdit With {.flagOpenMode = "New", .Language = Db.System.SystemLanguage}
            dialog.TaskLayoutEdited.Load("")
            dialog.Show()
            dialog.Controls.Find("txtTaskLayoutName", True).Single().Text = "Hatch seals"
            dialog.Controls.Find("txtTaskLayoutDescription", True).Single().Text = "Hatch cover seals checked"
            dialog.Controls.Find("cmbTaskGroupName", True).Single().Text = "Deck hatches"
            dialog.Controls.Find("txtNumberOfReceivers", True).Single().Text = "x"
            Dim ok As SimpleButton = dialog.Controls.Find("cbtOK", True).Single()
            Assert.Empty(Faults(AddressOf ok.PerformClick))
            Assert.True(dialog.Visible)
            dialog.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WorkOrderGroupDialogStaysOpenOnATitleThatExists()
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        Assert.Equal(1, New clsWOWorkOrderGroup(cs) With {.GroupTitle = "Dry dock"}.UpdateNew())
        ' Work order groups > New, the same title typed, OK: "Work order group already exists", and the entry stays to change.
        Assert.True(Db.System.ManageFrame("Open", "WOGDLG" & Db.Vessel.ItemStamp, 2, "New"))
        Using dialog As New dlgWorkOrderGroupNewEdit(New clsWOWorkOrderGroup(cs), Db.Vessel, "New", "WorkOrderGroupsManager")
            StaysOpenAfterOK(dialog, "txtWorkOrderGroupTitle", "Dry dock")
        End Using
    End Sub
End Class
