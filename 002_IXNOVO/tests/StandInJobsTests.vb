Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

''' <summary>
''' Jobs that rest on the DevExpress stand-in's editors and grid: windows whose designers set editor values while the
''' editors' settings are initialised (the port dialog, the automation and megatest reports), each megatest's bar in the
''' megatest report coloured and scaled by its own job, the trends dialog's check list, the documents manager's grid on
''' a data set's table, the transactions log's operation icons, the parts list printout, the transactions printout
''' taking only the users checked and its details marking each inventarisation, a part clicked in the components manager
''' and taken out of stock, a new part's number beside its spin button, a part's label printed from the location clicked
''' on the paper layout, the engine report's figures and bars, and an engine's items after its counts are edited. Each
''' window is opened as its menu opens it.
''' </summary>
<Collection("System")>
Public Class StandInJobsTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    ''' <summary>Registers the window's frame and its selection key as the menu does before it opens the window.</summary>
    Private Sub OpenFrame(frame As String, key As String)
        Db.System.ManageFrame("Open", frame, 1, "View")
        If Db.System.Frames(frame).ItemSelectedKeys.Count = 0 Then Db.System.Frames(frame).ItemSelectedKeys.Add(key, New clsItemSelectedKey(key, "", False))
    End Sub

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>A designer member that is no control (a view, an image collection).</summary>
    Private Shared Function Member(form As Form, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    <Fact>
    Public Sub PortDialogOpensAndAnswersTheUsersTicks()
        Using dialog As New dlgPortNewEdit(Db.System.VesselsConnectionString) With {.flagOpenMode = "New"}
            dialog.Show()
            ' Its header's captions stand beside the picture, in the header's wide column.
            Assert.True(Find(Of TableLayoutPanel)(dialog, "panCaptions").Left >= Find(Of PictureBox)(dialog, "picHeader").Right)
            Dim toDate As CheckEdit = Find(Of CheckEdit)(dialog, "chkEUPortToDate")
            Dim dateEdit As DateEdit = Find(Of DateEdit)(dialog, "dtpEUPortToDate")
            ' Ticked, the box brings back the port's date; unticked, it clears it.
            dialog.PortEdited.EUPortToDateCommon = New Date(2024, 5, 1)
            toDate.Checked = True
            Assert.Equal(New Date(2024, 5, 1), dateEdit.DateTime)
            toDate.Checked = False
            Assert.Null(dateEdit.EditValue)
        End Using
    End Sub

    <Fact>
    Public Sub AutomationAndMegatestReportsOpenGroupedByDevice()
        OpenFrame("AUTOMA" & Db.Vessel.ItemStamp, "gridJobs")
        OpenFrame("MEGATE" & Db.Vessel.ItemStamp, "gridJobs")
        For Each report As Form In {New frmAutomationReport(Db.Vessel), CType(New frmMegatestReport(Db.Vessel), Form)}
            Using report
                report.Show()
                Dim byDevice As CheckEdit = Find(Of CheckEdit)(report, "chkGroupByDevice")
                Dim device As GridColumn = CType(Member(report, "BandedGridViewJobs"), ColumnView).Columns("DeviceTitle")
                Assert.True(byDevice.Checked)
                Assert.Equal(0, device.GroupIndex)
                byDevice.Checked = False
                Assert.Equal(-1, device.GroupIndex)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AutomationReportShowsTheComponentsRemarksAsText()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        ' A component whose remarks the component dialog saved as rich text, with an automation job on it (the job
        ' dialog asks for its automation code).
        Dim component As New clsMAComponent("311", New clsMAComponentList(cs, vcs, language, False, False, False).GetPredictedNewComponentNumber("311", cs), False, False, language, cs, vcs) With {
            .Remarks = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 MAN B&W: check the \b sensor\b0.\par}"}
        component.ComponentNumber = component.ComponentNumberDefault
        Assert.Equal(1, component.UpdateNew())
        Dim job As New clsMAJob(component, cs, vcs) With {.JobTitle = "Alarm test", .APNCode = "TA"}
        job.SetJobNumber("", "Automation", False)
        Assert.Equal(1, job.UpdateNew())
        OpenFrame("AUTOMA" & Db.Vessel.ItemStamp, "gridJobs")
        ' As wide as on a screen 1600 pixels wide, where the remarks column shows whole.
        Using report As New frmAutomationReport(Db.Vessel) With {.Width = 1600}
            report.Show()
            Dim view As ColumnView = CType(Member(report, "BandedGridViewJobs"), ColumnView)
            Dim row As Integer = Enumerable.Range(0, view.RowCount).Single(Function(r) CStr(view.GetRowCellValue(r, "ItemStamp")) = job.ItemStamp)
            Assert.Equal("MAN B&W: check the sensor.", view.GetRowCellDisplayText(row, "ComponentRemarks").TrimEnd())
            ' The cell draws that text whole, its "&" too: its ink is as wide as the text's drawn alone.
            Dim table As DataGridView = CType(Member(report, "gridJobs"), GridControl).Controls.OfType(Of DataGridView).Single()
            Dim column As Integer = table.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Component remarks").Index
            Dim cell As Drawing.Rectangle = table.GetCellDisplayRectangle(column, row, False)
            Dim line As New Drawing.Rectangle(cell.X + 2, cell.Bottom - table.RowTemplate.Height + 2, cell.Width - 4, table.RowTemplate.Height - 4)
            Dim inkWidth = Function(picture As Drawing.Bitmap, box As Drawing.Rectangle) As Integer
                               Dim inked = Enumerable.Range(box.X, box.Width).Where(Function(x) Enumerable.Range(box.Y, box.Height).Any(Function(y) picture.GetPixel(x, y) <> picture.GetPixel(box.X, box.Y))).ToList()
                               Return inked.Last() - inked.First()
                           End Function
            Using picture As New Drawing.Bitmap(table.Width, table.Height), alone As New Drawing.Bitmap(line.Width, line.Height)
                table.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, table.Size))
                Using g As Drawing.Graphics = Drawing.Graphics.FromImage(alone)
                    g.Clear(Drawing.Color.White)
                    TextRenderer.DrawText(g, "MAN B&W: check the sensor.", table.Rows(row).Cells(column).InheritedStyle.Font, New Drawing.Point(2, 0), Drawing.Color.Black, TextFormatFlags.NoPrefix)
                End Using
                Dim whole As Integer = inkWidth(alone, New Drawing.Rectangle(Drawing.Point.Empty, alone.Size))
                Assert.InRange(inkWidth(picture, line), whole - 2, whole + 2)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MegatestReportColoursEachJobsBarByItsOwnJob()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        Dim component As New clsMAComponent("311", New clsMAComponentList(cs, vcs, language, False, False, False).GetPredictedNewComponentNumber("311", cs), False, False, language, cs, vcs)
        component.ComponentNumber = component.ComponentNumberDefault
        Assert.Equal(1, component.UpdateNew())
        ' Two megatests of a 10-day period, never reported: one due in 5 days (50 % gone), one 10 days overdue (200 %).
        Dim jobs As clsMAJob() = {5, -10}.Select(Function(days)
                                                    Dim job As New clsMAJob(component, cs, vcs) With {.JobTitle = "Insulation test", .APNCode = "TM", .PeriodType = "D", .Period = 10, .DueDate = Date.Today.AddDays(days)}
                                                    job.SetJobNumber("", "Megatest", False)
                                                    Assert.Equal(1, job.UpdateNew())
                                                    Return job
                                                End Function).ToArray()
        Try
            OpenFrame("MEGATE" & Db.Vessel.ItemStamp, "gridJobs")
            Using report As New frmMegatestReport(Db.Vessel)
                report.Show()
                ' Each row's bar as the grid asks for it before drawing the row: the first job's, then the second's.
                Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(Member(report, "BandedGridViewJobs"), DevExpress.XtraGrid.Views.Grid.GridView)
                Dim percent As GridColumn = view.Columns.ColumnByFieldName("mycolPercentGone")
                Dim bars = jobs.Select(Function(job) CType(view.GetRowCellRepositoryItem(Enumerable.Range(0, view.RowCount).Single(Function(r) CStr(view.GetRowCellValue(r, "ItemStamp")) = job.ItemStamp), percent),
                                                           DevExpress.XtraEditors.Repository.RepositoryItemProgressBar)).ToArray()
                Assert.Equal({Drawing.Color.Green, Drawing.Color.Red}, bars.Select(Function(b) b.StartColor))
                Assert.Equal({100, 200}, bars.Select(Function(b) b.Maximum))
            End Using
        Finally
            For Each job In jobs
                job.UpdateDelete()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub TrendsDialogOpensWithItsReportValuesChecked()
        Dim job As New clsMAJob(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString, False, False)
        Using dialog As New dlgTrendsSelect(job, Db.Vessel.DatabaseConnectionString, Db.Vessel.ItemStamp, "ReportValuesTrends")
            dialog.Show()
            Dim trends As CheckedListBoxControl = Find(Of CheckedListBoxControl)(dialog, "chkListTrends")
            Assert.Equal(SelectionMode.MultiSimple, trends.SelectionMode)
            Assert.Equal(1, trends.CheckedItemsCount)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentsManagerListsTheSavedDocumentsAndOpensTheChosenOne()
        For Each name As String In {"Ballast water plan", "Garbage plan"}
            Assert.Equal(1, New clsDocument(name, "Ship Master", Db.Vessel.DatabaseConnectionString) With {.GenerationDateTime = Date.Now}.UpdateNew())
        Next
        Dim frame As String = "DOMAN" & Db.Vessel.ItemStamp
        OpenFrame(frame, "dbgDocuments")
        Using manager As New frmDocumentsManager
            manager.Vessel.LoadByItemStamp(Db.Vessel.ItemStamp)
            manager.Show()
            Dim view As ColumnView = CType(Find(Of GridControl)(manager, "dbgDocuments").MainView, ColumnView)
            Dim names As New List(Of String)
            For row As Integer = 0 To view.RowCount - 1
                names.Add(CStr(view.GetRowCellValue(row, "DocumentName")))
            Next
            Assert.Contains("Ballast water plan", names)
            Assert.Contains("Garbage plan", names)
            ' Shown, the grid focuses its first row once the manager has loaded: that document is the chosen one.
            Application.DoEvents()
            Assert.Equal(names(0), New clsDocument(Db.System.Frames(frame).ItemSelectedKeys("dbgDocuments").ItemKey, Db.Vessel.DatabaseConnectionString).DocumentName)
            ' The user picks a document: it is the one the manager's buttons then open.
            view.FocusedRowHandle = names.IndexOf("Garbage plan")
            Dim chosen As New clsDocument(Db.System.Frames(frame).ItemSelectedKeys("dbgDocuments").ItemKey, Db.Vessel.DatabaseConnectionString)
            Assert.Equal("Garbage plan", chosen.DocumentName)
        End Using
    End Sub

    <Fact>
    Public Sub TransactionsLogShowsTheOperationOfEachRow()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim cs As String = Db.Vessel.DatabaseConnectionString
        For Each operation As String In {"D", "C"}
            Dim item As New clsMALogTransactionItem(cs) With {.ComponentNumber = "77-" & operation, .Operation = operation, .Quantity = 3}
            Assert.Equal(1, item.UpdateNew())
        Next
        OpenFrame("LOGTRA" & Db.Vessel.ItemStamp, "gridLT")
        Using log As New frmLogTransactions(Db.Vessel)
            log.Show()
            Dim view As ColumnView = CType(Member(log, "gviewMainView"), ColumnView)
            Dim icons As DevExpress.Utils.ImageCollection = CType(Member(log, "imlIML"), DevExpress.Utils.ImageCollection)
            ' The plus icon for a delivery (D), the minus icon for a consumption (C).
            For Each expected As KeyValuePair(Of String, Integer) In {New KeyValuePair(Of String, Integer)("77-D", 4), New KeyValuePair(Of String, Integer)("77-C", 5)}
                Dim row As Integer = Enumerable.Range(0, view.RowCount).Single(Function(r) CStr(view.GetRowCellValue(r, "ComponentNumber")) = expected.Key)
                Assert.Same(icons.Images(expected.Value), view.GetRowCellValue(row, "mycolOperation"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TransactionsPrintoutTakesTheUsersChecked()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim part As clsMAComponent = NewPart()
        ' The part taken out of stock by two users the day before.
        For Each user As String In {"Cook", "Bosun"}
            Dim item As New clsMALogTransactionItem(Db.Vessel.DatabaseConnectionString) With {.ComponentNumber = part.ComponentNumber, .Operation = "C", .Quantity = 1, .LogUserName = user, .DateTime = Date.Today.AddDays(-1)}
            Assert.Equal(1, item.UpdateNew())
        Next
        ' Opened as the components manager's Transactions report opens it: the part from and to, the cook alone checked.
        Dim frame As String = "TRREDLG" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        Using dialog As New dlgPrintoutTransactions(Db.Vessel)
            dialog.Show()
            Find(Of RadioGroup)(dialog, "rbtgroupFilter").SelectedIndex = 1
            Find(Of ComboBoxEdit)(dialog, "cmbNumberFrom").EditValue = part.ComponentNumber
            Find(Of ComboBoxEdit)(dialog, "cmbNumberTo").EditValue = part.ComponentNumber
            Find(Of DateEdit)(dialog, "dtpDateFrom").EditValue = Date.Today.AddDays(-2)
            Find(Of DateEdit)(dialog, "dtpDateTo").EditValue = Date.Today
            Find(Of RadioGroup)(dialog, "rbtgroupUsers").SelectedIndex = 1
            Find(Of CheckedComboBoxEdit)(dialog, "cmbchkUsers").Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).
                Single(Function(i) i.ToString() = "Cook").CheckState = CheckState.Checked
            Dim before As Form() = Application.OpenForms.Cast(Of Form).ToArray()
            Find(Of SimpleButton)(dialog, "cbtOK").PerformClick()
            ' The printout's part holds the cook's transaction alone.
            Assert.Equal({"Cook"}, dialog.TransactionReportList.Single().Select(Function(t) t.LogUserName))
            For Each header As Form In Application.OpenForms.Cast(Of Form).Except(before).ToArray()
                header.Close()
            Next
        End Using
        Db.System.ManageFrame("Close", frame, 1, "View")
    End Sub

    <Fact>
    Public Sub DetailedTransactionsPrintoutMarksEachInventarisation()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        ' Two stock counts of one part, as the detailed transactions printout lists them in its first block.
        Dim items As New ArrayList
        For Each remarks As String In {"First count", "Second count"}
            items.Add(New clsMALogTransactionItem(Db.Vessel.DatabaseConnectionString) With {.ComponentNumber = "77-I", .Operation = "D", .Quantity = 2, .Remarks = remarks, .IsInventarisation = True})
        Next
        Using report As New repTransactionReportDetailsSub(items, 1)
            ' Each item takes two rows, its remarks in the third cell of the lower one, both marked as inventarisations.
            Dim rows = CType(GetType(repTransactionReportDetailsSub).GetProperty("tabDetails", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report), DevExpress.XtraReports.UI.XRTable).Rows
            Assert.Equal({"Inventarisation transaction" & vbLf & "First count", "Inventarisation transaction" & vbLf & "Second count"}, {rows(1).Cells(2).Text, rows(3).Cells(2).Text})
        End Using
    End Sub

    <Fact>
    Public Sub EngineReportShowsItsEnginesFigures()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        Dim component As New clsMAComponent("211", New clsMAComponentList(cs, vcs, language, False, False, False).GetPredictedNewComponentNumber("211", cs), False, False, language, cs, vcs) With {.IsRunHours = True, .RunHours = 1500}
        component.ComponentNumber = component.ComponentNumberDefault
        Assert.Equal(1, component.UpdateNew())
        ' A main engine with two injection valves, the first on that component, saved as the configurator saves it.
        Dim configured As New clsEREngineReport(0, 1, cs, vcs, Db.Vessel)
        With configured.MEngines("ME1")
            .EngineType = "In-line slow revolution" : .EngineCylinderCountType = "1,2,3,4,5,6..." : .NumberInjectionValves = 2
            .GenerateStructure(Db.Vessel)
            .InjectionValves(1).ComponentNumber = component.ComponentNumber
        End With
        Assert.Equal(1, configured.Update())
        ' Opened as the components manager's Reports > Engine report opens it: the valves' pads show their figures.
        Assert.True(Db.System.ManageFrame("Open", "ENGREP" & Db.Vessel.ItemStamp, 1, "View"))
        Using report As New frmEngineReport(Db.Vessel, New clsEREngineReport(cs, vcs, Db.Vessel))
            report.Show()
            Dim pads = report.Controls.Find("scrBaseEngineDetails", True).Single().Controls.OfType(Of ctrlEngineReportItemPad).
                Where(Function(p) p.EngineReportItem.ItemCode.StartsWith("ME1IV")).OrderBy(Function(p) p.Left).ToArray()
            Dim shown = Function(label As String) pads.Select(Function(p) p.Controls.Find(label, True).Single().Text)
            Assert.Equal({"1", "2"}, shown("lblNo"))
            Assert.Equal({"1500", "0"}, shown("lblActualRunHours"))
            ' ... centred as their designer sets them, and each bar at its item's percent gone.
            Assert.All(pads, Sub(p) Assert.Equal(Drawing.ContentAlignment.TopCenter, CType(p.Controls.Find("lblActualRunHours", True).Single(), Label).TextAlign))
            Assert.Equal(pads.Select(Function(p) p.EngineReportItem.PercentGone), pads.Select(Function(p) p.Controls.Find("pbarPercentGone", True).OfType(Of ProgressBarControl).Single().Position))
            ' The report places the pads 85 px apart, each over the one before: the first pad's bar, at its right edge, ends
            ' before the second pad begins.
            Dim firstBar As Control = pads(0).Controls.Find("pbarPercentGone", True).Single()
            Assert.True(pads(0).Left + firstBar.Right <= pads(1).Left, $"bar ends at {pads(0).Left + firstBar.Right}, next pad at {pads(1).Left}")
        End Using
    End Sub

    <Fact>
    Public Sub EngineReportEditedEngineGetsItsItems()
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim configured As New clsEREngineReport(0, 1, cs, vcs, Db.Vessel)
        With configured.MEngines("ME1")
            .EngineType = "In-line slow revolution" : .EngineCylinderCountType = "1,2,3,4,5,6..." : .NumberTurbochargers = 3
            .GenerateStructure(Db.Vessel)
        End With
        Assert.Equal(1, configured.Update())
        ' Edited as the configurator edits it: the flywheel bearing turned on, three turbochargers lowered to one and the
        ' air coolers raised from none to two, then verified and saved.
        Dim edited As New clsEREngineReport(cs, vcs, Db.Vessel)
        With edited.MEngines("ME1")
            .IsFlyWheelBearing = True : .NumberTurbochargers = 1 : .NumberAirCoolers = 2
        End With
        edited.VerifyStructure(Db.Vessel)
        Assert.Equal(1, edited.Update())
        Dim saved As clsEREngineReportEngine = New clsEREngineReport(cs, vcs, Db.Vessel).MEngines("ME1")
        Assert.Equal("ME1FB01", saved.FlyWheelBearing?.ItemCode)
        Assert.Equal({"ME1TC01PJ01", "ME1TC01PJ02"}, saved.Turbochargers.Values.Select(Function(i) i.ItemCode))
        Assert.Equal({"ME1AC01PJ01", "ME1AC01PJ02", "ME1AC02PJ01", "ME1AC02PJ02"}, saved.AirCoolers.Values.Select(Function(i) i.ItemCode))
    End Sub

    ''' <summary>A component under the subgroup 211 and a part of it with three in stock, numbered as the manager numbers them.</summary>
    Private Function NewPart() As clsMAComponent
        Dim cs As String = Db.Vessel.DatabaseConnectionString, vcs As String = Db.Vessel.VesselsConnectionString
        Dim language As String = Db.Vessel.VesselStatus.DBLanguage
        Dim tree As New clsMAComponentList(cs, vcs, language, False, False, False)
        Dim component As New clsMAComponent("211", tree.GetPredictedNewComponentNumber("211", cs), False, False, language, cs, vcs)
        component.ComponentNumber = component.ComponentNumberDefault
        Assert.Equal(1, component.UpdateNew())
        Dim part As New clsMAComponent(component.ComponentNumber, tree.GetPredictedNewPartNumber(component.ComponentNumber, cs), True, False, language, cs, vcs) With {.InStock = 3}
        part.ComponentNumber = part.ComponentNumberDefault
        Assert.Equal(1, part.UpdateNew())
        Return part
    End Function

    <Fact>
    Public Sub PartClickedInTheComponentsManagerIsTakenOutOfStock()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim part As clsMAComponent = NewPart()
        ' Opened as Components > vessel opens it, the part's component chosen in the tree.
        Dim frame As String = "COMP" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        For Each key As String In {"treelistComponents", "gridJobs", "gridWorkOrders", "gridRequisitionOrders", "gridParts"}
            Db.System.Frames(frame).ItemSelectedKeys.Add(key, New clsItemSelectedKey(key, "", False))
        Next
        Using manager As New frmComponentsManager(New clsVessel(Db.Vessel.ItemStamp, New clsVesselPathCollection))
            manager.Show()
            Dim tree As DevExpress.XtraTreeList.TreeList = Find(Of DevExpress.XtraTreeList.TreeList)(manager, "treelistComponents")
            tree.FocusedNode = tree.FindNodeByFieldValue("ComponentNumber", part.ComponentNumberOwner)
            Dim outOfStock As SimpleButton = Find(Of SimpleButton)(manager, "cbtOutOfStock")
            Assert.False(outOfStock.Enabled)
            ' The user clicks the part's row: the manager turns to the part.
            Dim table As DataGridView = Find(Of GridControl)(manager, "gridParts").Controls.OfType(Of DataGridView).Single()
            Dim cell As Drawing.Rectangle = table.GetCellDisplayRectangle(table.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, 0, False)
            For Each button As Integer In {&H201, &H202}
                PostMessage(table.Handle, button, New IntPtr(1), New IntPtr((cell.Y + 3) << 16 Or (cell.X + 3)))
            Next
            Application.DoEvents()
            Assert.True(outOfStock.Enabled)
            ' Out of stock: two taken, as the dialog's quantity says.
            Using timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick, Sub()
                                           For Each dialog As dlgPartOutReturnStock In Application.OpenForms.OfType(Of dlgPartOutReturnStock).ToArray()
                                               timer.Stop()
                                               Find(Of SpinEdit)(dialog, "spinQuantity").Value = 2
                                               Find(Of SimpleButton)(dialog, "cbtOK").PerformClick()
                                           Next
                                       End Sub
                timer.Start()
                outOfStock.PerformClick()
            End Using
            manager.Close()
        End Using
        Assert.Equal(1, New clsMAComponent(part.ComponentNumber, Db.Vessel.DatabaseConnectionString, False, Db.Vessel.VesselsConnectionString, Db.Vessel.VesselStatus.DBLanguage).InStock)
    End Sub

    <Fact>
    Public Sub NewPartDialogShowsItsNumberAndSpinsIt()
        Dim owner As clsMAComponent = New clsMAComponent(NewPart().ComponentNumberOwner, Db.Vessel.DatabaseConnectionString, False, Db.Vessel.VesselsConnectionString, Db.Vessel.VesselStatus.DBLanguage)
        Dim predicted As String = New clsMAComponentList(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString, Db.Vessel.VesselStatus.DBLanguage, False, False, False).GetPredictedNewPartNumber(owner.ComponentNumber, Db.Vessel.DatabaseConnectionString)
        ' Opened as the components manager's New part opens it.
        Assert.True(Db.System.ManageFrame("Open", "COMDLG" & Db.Vessel.ItemStamp, 1, "New"))
        Dim part As New clsMAComponent(owner.ComponentNumber, predicted, True, False, Db.Vessel.VesselStatus.DBLanguage, Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString)
        Using dialog As New dlgComponentNewEdit(part, owner, predicted, Db.Vessel, "New", "ComponentsManager", True)
            dialog.Show()
            ' The part's own number after its component's number shows whole beside the spin button ...
            Dim suffix As SpinEdit = Find(Of SpinEdit)(dialog, "spinComponentNumberSufix")
            Dim number As Integer = CInt(predicted.Substring(predicted.LastIndexOf("-"c) + 1))
            Assert.Equal(CStr(number), suffix.Text)
            Assert.True(TextRenderer.MeasureText(suffix.Text, suffix.MaskBox.Font).Width <= suffix.MaskBox.ClientSize.Width)
            ' ... whose upper arrow raises it.
            Dim arrows = suffix.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control)).SelectMany(Function(c) c.Controls.OfType(Of Button))
            arrows.OrderBy(Function(a) suffix.PointToClient(a.PointToScreen(Drawing.Point.Empty)).Y).First().PerformClick()
            Assert.Equal(number + 1, CInt(suffix.Value))
        End Using
        Db.System.ManageFrame("Close", "COMDLG" & Db.Vessel.ItemStamp, 1, "New")
    End Sub

    <Fact>
    Public Sub PartsListPrintoutOpensWithTheVesselsParts()
        Using printout As New frmPrintoutParts(Db.Vessel)
            printout.Show()
            Dim parts As New clsMAComponentList(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString, True, "")
            Assert.Equal(parts.Count, CType(Find(Of GridControl)(printout, "gridPartsList").MainView, ColumnView).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub PartsLabelPrintsFromTheLocationClickedOnThePaperLayout()
        Dim part As clsMAComponent = NewPart()
        ' Opened as the components manager's Print > Print parts labels opens it.
        Dim frame As String = "LABEPRI" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        Using dialog As New dlgPrintoutLabels(Db.Vessel, "AllParts", "")
            dialog.Show()
            ' The part picked as the first and the last, on sheets of 3 x 8 labels.
            Find(Of ComboBoxEdit)(dialog, "cmbNumberFrom").EditValue = part.ComponentNumber
            Find(Of ComboBoxEdit)(dialog, "cmbNumberTo").EditValue = part.ComponentNumber
            Find(Of ImageComboBoxEdit)(dialog, "cmbLabelsPaperLayout").SelectedIndex = 3
            ' The user clicks the middle label of the second row, the fifth: it is selected.
            Dim layout As SvgImageBox = Find(Of SvgImageBox)(dialog, "svgboxPaperLayout")
            For Each button As Integer In {&H201, &H202}
                PostMessage(layout.Handle, button, New IntPtr(1), New IntPtr(CInt(layout.Height * 0.2) << 16 Or layout.Width \ 2))
            Next
            Application.DoEvents()
            Assert.Equal({"LBL05"}, layout.RootItems(0).Items.Where(Function(i) i.Selected).Select(Function(i) i.Id))
            ' Print: no "not selected" message, the labels' preview comes with the part's label.
            Dim before As Form() = Application.OpenForms.Cast(Of Form).ToArray()
            Find(Of SimpleButton)(dialog, "cbtOK").PerformClick()
            Dim preview As Form = Application.OpenForms.Cast(Of Form).Except(before).Single()
            Assert.Contains(part.ComponentNumber, preview.Controls.OfType(Of TextBox).Single().Text)
            preview.Close()
        End Using
        Db.System.ManageFrame("Close", frame, 1, "View")
    End Sub
End Class
