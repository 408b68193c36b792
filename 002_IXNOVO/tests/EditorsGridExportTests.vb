Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports Xunit

''' <summary>
''' Jobs that rest on the program's editors, grids, exports and message boxes: a drop-down opened by its button, the
''' values of editors without a text box, a remote command picked by keyboard, a date editor's calendar and its days, an edited grid cell saved,
''' a report exported as a workbook and a letter typed at a message box.
''' </summary>
<Collection("System")>
Public Class EditorsGridExportTests
    Private ReadOnly Db As TestDatabases

    Public Sub New(databases As TestDatabases)
        Db = databases
    End Sub

    Private Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    <Fact>
    Public Sub RequisitionOrderGeneralDepartmentButtonOpensItsList()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim department As New clsMAGeneralDepartment(Db.Vessel.VesselsConnectionString) With {.GeneralDepartmentTitle = "Deck", .GeneralDepartmentLeter = "D"}
        Assert.Equal(1, department.UpdateNew())
        ' Opened as the requisition orders manager opens a new order.
        Dim frame As String = "RODLG" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "New"))
        Db.System.Frames(frame).ItemSelectedKeys.Add("gridROItems", New modCls.clsItemSelectedKey("gridROItems", "", False))
        Dim order As New clsRORequisitionOrderHeader(Db.Vessel, "Consumables", Db.Vessel.VesselStatus.DBLanguage, False)
        Using dialog As New dlgRequisitionOrderNewEdit(order, Db.Vessel, "New", "RequisitionOrdersManager", True)
            dialog.Show()
            Dim general As ComboBoxEdit = Find(Of ComboBoxEdit)(dialog, "cmbGeneralDepartment")
            Assert.Contains("Deck", general.Properties.Items.Cast(Of Object).Select(Function(i) CStr(i)))
            ' The designer gave it one button, a clear glyph, in place of the arrow: it opens the list all the same.
            general.PerformClick(general.Properties.Buttons(0))
            Assert.True(general.IsPopupOpen)
            general.CancelPopup()
        End Using
        Db.System.ManageFrame("Close", frame, 1, "New")
    End Sub

    <Fact>
    Public Sub PartsLabelsPaperLayoutListOpensOnAClickInItsBox()
        ' Opened as the components manager's Print > Print parts labels opens it.
        Dim frame As String = "LABEPRI" & Db.Vessel.ItemStamp
        Assert.True(Db.System.ManageFrame("Open", frame, 1, "View"))
        Using dialog As New dlgPrintoutLabels(Db.Vessel, "AllParts", "")
            dialog.Show()
            Dim layout As ImageComboBoxEdit = Find(Of ImageComboBoxEdit)(dialog, "cmbLabelsPaperLayout")
            ' Its one button clears it; the user clicks in its box to see the paper layouts.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(layout.Controls.OfType(Of TextBox).Single(), {EventArgs.Empty})
            Assert.True(layout.IsPopupOpen)
            layout.CancelPopup()
        End Using
        Db.System.ManageFrame("Close", frame, 1, "View")
    End Sub

    <Fact>
    Public Sub EnterInAnOpenDropDownChoosesItsItem()
        Using login As New dlgLogin
            Dim users As LookUpEdit = Find(Of LookUpEdit)(login, "cmbUsers")
            Dim closedUp As Boolean = False
            ' The user opens the list of users, presses Down and Enter: keys that the message loop hands to the window
            ' that has the keyboard, as the keyboard's own do.
            AddHandler login.Shown, Sub()
                                        users.ShowPopup()
                                        PressKeys(Keys.Down, Keys.Enter)
                                    End Sub
            AddHandler users.Closed, Sub() closedUp = True
            Using timer As New Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub() If closedUp Then login.Close()
                timer.Start()
                login.ShowDialog()
            End Using
            ' The first user is chosen, and the dialog's default button (log in) was not pressed.
            Assert.Equal(0, users.ItemIndex)
            Assert.Null(login.User)
        End Using
    End Sub

    Private Shared Sub PressKeys(ParamArray keys As Keys())
        For Each key As Keys In keys
            PostMessage(FocusedWindow(), &H100, New IntPtr(CInt(key)), IntPtr.Zero)
        Next
    End Sub

    <Fact>
    Public Sub RemoteCommandIsChosenByKeyboardInListsOpenedByTheirButtons()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        ' Remote commands are made in an office installation; opened as General > Remote management opens them.
        Dim installation As String = Db.System.DBSystem
        Db.System.DBSystem = "Office"
        Assert.True(Db.System.ManageFrame("Open", "RemoteManagement", 1, "View"))
        Try
            Using dialog As New dlgRemoteManagement(Db.System.VesselsConnectionString)
                Dim vessels As LookUpEdit = Find(Of LookUpEdit)(dialog, "cmbgridVessels")
                Dim commands As ComboBoxEdit = Find(Of ComboBoxEdit)(dialog, "cmbRemoteCommand")
                ' A click on the list's arrow in the dialog just shown opens the list and brings the dialog to the
                ' front, which gives the keyboard to the editor's box; the user then picks by keyboard.
                AddHandler dialog.Shown, Sub()
                                             vessels.PerformClick(vessels.Properties.Buttons(0))
                                             vessels.MaskBox.Focus()
                                             dialog.BeginInvoke(Sub() PressKeys(Keys.Down, Keys.Enter))
                                         End Sub
                AddHandler vessels.Closed, Sub() dialog.BeginInvoke(Sub()
                                                                          commands.PerformClick(commands.Properties.Buttons(0))
                                                                          PressKeys(Keys.Down, Keys.Down, Keys.Down, Keys.Enter)
                                                                      End Sub)
                AddHandler commands.Closed, Sub() dialog.BeginInvoke(Sub() dialog.Close())
                Using timeout As New Timer With {.Interval = 5000}
                    AddHandler timeout.Tick, Sub() dialog.Close()
                    timeout.Start()
                    dialog.ShowDialog()
                End Using
                Assert.Equal(Db.Vessel.ItemStamp, CStr(vessels.EditValue))
                Assert.Equal("Change export counter to value", commands.Text)
                Assert.True(Find(Of SimpleButton)(dialog, "cbtSaveRemoteCommand").Enabled)
            End Using
        Finally
            Db.System.DBSystem = installation
        End Try
    End Sub

    <Fact>
    Public Sub WorkOrderDialogShowsItsPriorityAndDueDate()
        Db.System.User = New clsUser("U0001", "master", "Ship Master (Master)")
        Dim order As New clsWOWorkOrderHeader(Db.Vessel, "4.2.2", "English") With {.WorkOrderTitle = "Winch brake", .IsUrgent = True}
        Assert.Equal(1, order.UpdateNew())
        ' Opened as the "Work order to approve" alert opens it.
        Dim frame As String = "WODLG" & Db.Vessel.ItemStamp
        Db.System.ManageFrame("Open", frame, 1, "Edit")
        Dim stored As New clsWOWorkOrderHeader(Db.Vessel, order.ItemStamp, True, False)
        Using dialog As New dlgWorkOrderNewEdit(stored, Db.Vessel, "Edit", "AlertControl")
            dialog.Show()
            ' Both editors hide their text editor (HideTextEditor): they show their value, which can't be typed.
            Dim priority As ComboBoxEdit = Find(Of ComboBoxEdit)(dialog, "cmbPriority")
            Assert.True(priority.MaskBox.Visible)
            Assert.Equal("Urgent", priority.MaskBox.Text)
            Dim dueEnd As DateEdit = Find(Of DateEdit)(dialog, "dtpDueDateEnd")
            Assert.True(dueEnd.MaskBox.Visible)
            Assert.Equal(stored.DateDueEndRescheduled.Date, Date.Parse(dueEnd.MaskBox.Text).Date)
        End Using
        Db.System.ManageFrame("Close", frame, 1, "Edit")
    End Sub

    <Fact>
    Public Sub EngineeringReportDateShowsWithItsWholeCalendar()
        ' Opened as the vessel window's Statistic > Engineering Report opens it.
        Using dialog As New dlgDREngineeringReport With {.flgVesselItemStamp = Db.Vessel.ItemStamp}
            dialog.Show()
            Dim initial As DateEdit = Find(Of DateEdit)(dialog, "dtpInitialDate")
            Assert.True(initial.MaskBox.Visible)
            Assert.Equal(initial.DateTime.Date, Date.Parse(initial.MaskBox.Text).Date)
            ' Its button opens the calendar: the whole month shows in the drop-down, its arrows too.
            initial.PerformClick(initial.Properties.Buttons(0))
            Application.DoEvents()
            Dim dropDown As ToolStripDropDown = CType(GetType(PopupBaseEdit).GetField("dropDown", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(initial), ToolStripDropDown)
            Dim calendar As MonthCalendar = CType(dropDown.Items(0), ToolStripControlHost).Control.Controls.OfType(Of MonthCalendar).Single()
            Assert.True(calendar.Parent.ClientRectangle.Contains(calendar.Bounds), calendar.Bounds.ToString() & " in " & calendar.Parent.ClientSize.ToString())
            initial.CancelPopup()
        End Using
    End Sub

    <Fact>
    Public Sub PortEUDateCalendarDrawsItsDays()
        ' Opened as the ports manager opens a new port; the user ticks "EU port" and its "to date", and opens its calendar.
        Using dialog As New dlgPortNewEdit(Db.System.VesselsConnectionString) With {.flagOpenMode = "New"}
            dialog.Show()
            Find(Of CheckEdit)(dialog, "chkEUPort").Checked = True
            Find(Of CheckEdit)(dialog, "chkEUPortToDate").Checked = True
            Dim euDate As DateEdit = Find(Of DateEdit)(dialog, "dtpEUPortToDate")
            euDate.ShowPopup()
            Dim dropDown As ToolStripDropDown = CType(GetType(PopupBaseEdit).GetField("dropDown", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(euDate), ToolStripDropDown)
            Dim calendar As MonthCalendar = CType(dropDown.Items(0), ToolStripControlHost).Control.Controls.OfType(Of MonthCalendar).Single()
            ' Below its title (two rows high), its weekday names and the line under them, its six rows draw the days' black figures.
            Using picture As New Drawing.Bitmap(calendar.Width, calendar.Height)
                calendar.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, calendar.Size))
                Dim row As Integer = calendar.Font.Height
                Dim figures As Integer = Enumerable.Range(3 * row + 1, 6 * row - 1).Sum(Function(y) Enumerable.Range(0, picture.Width).Count(Function(x) picture.GetPixel(x, y).GetBrightness() < 0.3F))
                Assert.True(figures > 200, figures & " dark pixels in the days of a calendar in " & calendar.Font.ToString())
            End Using
            euDate.CancelPopup()
        End Using
    End Sub

    <Fact>
    Public Sub EngineReportConfiguratorSavesAnEditedNumber()
        Dim report As New clsEREngineReport(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString, Db.Vessel)
        Dim code As String
        Using form As New frmEngineReportConfigurator(Db.Vessel, report)
            form.Show()
            Dim wizard As Control = form.Controls.Find("wizEngineReport", True).Single()
            Dim clickNext As Action = Sub() TestDatabases.AnswerMessageBoxes(Sub() wizard.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = "Next >" OrElse b.Text = "Finish").PerformClick())
            clickNext()
            Find(Of CheckButton)(form, "chkbtnNewEngineReport").Checked = True
            clickNext() : clickNext() : clickNext()

            ' The grid is shown; the user types a number into the second row's Number cell and presses Enter.
            Application.DoEvents()
            Dim grid As DevExpress.XtraGrid.GridControl = Find(Of DevExpress.XtraGrid.GridControl)(form, "gridEngineReportItems")
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            code = CStr(view.GetRowCellValue(1, "ItemCode"))
            Dim table As DataGridView = grid.Controls.OfType(Of DataGridView).Single()
            table.Focus()
            table.CurrentCell = table.Rows(1).Cells(table.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Number").Index)
            If Not table.IsCurrentCellInEditMode Then table.BeginEdit(True)
            table.EditingControl.Text = "7"
            Dim enter As Message = Message.Create(table.EditingControl.Handle, &H100, New IntPtr(CInt(Keys.Enter)), IntPtr.Zero)
            table.EditingControl.PreProcessControlMessage(enter)
            Assert.Equal("7", CStr(view.GetRowCellValue(1, "AlterNumber")))
            Assert.Equal(2, table.CurrentCell.RowIndex)

            clickNext() : clickNext()
        End Using
        Dim saved As New clsEREngineReportItemsList(New clsEREngineReport(Db.Vessel.DatabaseConnectionString, Db.Vessel.VesselsConnectionString, Db.Vessel))
        Assert.Equal("7", saved.Single(Function(i) i.ItemCode = code).AlterNumber)
    End Sub

    <Fact>
    Public Sub AdvancedReportIsExportedAsAWorkbook()
        Dim workbook As String = Path.Combine(Db.Folder, "Export", "advanced report.xlsx")
        Using report As New repAR()
            report.ExportToXlsx(workbook)
        End Using
        Using book As New ClosedXML.Excel.XLWorkbook(workbook)
            Dim cells As IEnumerable(Of String) = book.Worksheet(1).CellsUsed().Select(Function(c) c.GetString())
            Assert.Contains("Signed by:", cells)
            Assert.Contains("Job number, title", cells)
        End Using
    End Sub

    <Fact>
    Public Sub LetterTypedAtAMessageBoxIsHarmless()
        Using dialog As New dlgUserNewEdit("New", "", Db.System.VoyagerdataConnectionString)
            dialog.Show()
            Dim failure As Exception = Nothing
            Dim typed As Boolean = False
            Using timer As New Timer With {.Interval = 50}
                ' While the "Database not updated" box is up, the user types "i" (the first letter of no button here);
                ' then the box is answered.
                AddHandler timer.Tick, Sub()
                                           For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name.EndsWith("MessageBoxForm")).ToArray()
                                               If Not typed Then
                                                   typed = True
                                                   Try
                                                       Dim key As Message = Message.Create(box.Handle, &H102, New IntPtr(AscW("i"c)), IntPtr.Zero)
                                                       box.PreProcessControlMessage(key)
                                                       Assert.True(box.Visible)
                                                   Catch ex As Exception
                                                       failure = ex
                                                   End Try
                                               End If
                                               box.DialogResult = DialogResult.OK
                                           Next
                                       End Sub
                TestDatabases.KeepMessageBoxes = True
                timer.Start()
                Try
                    Find(Of SimpleButton)(dialog, "cbtOK").PerformClick()
                Finally
                    TestDatabases.KeepMessageBoxes = False
                End Try
            End Using
            Assert.True(typed)
            Assert.Null(failure)
            Assert.True(dialog.Visible)
        End Using
    End Sub
End Class
