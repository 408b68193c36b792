Imports System.Windows.Forms
Imports Xunit

''' <summary>Windows laid out as their designers give them: rows and columns that the user needs keep their room.</summary>
<Collection("System")>
Public Class LayoutTests

    <Fact>
    Public Sub VesselMenuAndUsersManagerButtonsKeepTheirRowsWhenTheWindowIsResized()
        Using vessel As New frmVessel, users As New frmUsersManager
            For Each size As Drawing.Size In {vessel.ClientSize, New Drawing.Size(1500, 900)}
                vessel.ClientSize = size
                users.ClientSize = size
                ' The daily report menu stands right of the menu column, across the report area.
                Dim menu As Control = vessel.Controls.Find("mnuDailyReport", True).Single()
                Assert.True(menu.Height > 0 AndAlso menu.Width > size.Width / 2, "vessel menu " & menu.Bounds.ToString())
                ' New / Edit / Delete / Import user / Close: a row of their own inside the window.
                Dim buttons As Control = users.Controls.Find("StackPanel2", True).Single()
                Assert.True(buttons.Height > 0 AndAlso BottomInForm(buttons) <= size.Height, "users manager buttons " & buttons.Bounds.ToString())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PositionDialogDrawsItsFieldLabels()
        ' Opened as the positions manager opens a new position.
        Using dialog As New dlgPositionNewEdit With {.flagOpenMode = "New"}
            dialog.PositionEdited.Load("")
            dialog.Show()
            For Each name As String In {"txtPositionPolish", "txtPositionEnglish", "txtPrefix"}
                ' The editor's advanced-mode label, still tall enough for its text once the form has been scaled.
                Dim label As Label = dialog.Controls.Find(name, True).Single().Controls.OfType(Of Label).Single()
                Using picture As New Drawing.Bitmap(label.Width, label.Height)
                    label.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, label.Size))
                    Dim background As Drawing.Color = picture.GetPixel(0, 0)
                    Dim drawn As Boolean = Enumerable.Range(0, picture.Width * picture.Height).Any(Function(i) picture.GetPixel(i Mod picture.Width, i \ picture.Width) <> background)
                    Assert.True(label.Visible AndAlso drawn, name & " label " & label.Text & " " & label.Bounds.ToString())
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DocumentLocationInchargedButtonDrawsItsArrow()
        ' Opened as the document locations manager opens a new location.
        Using dialog As New dlgDocumentsLocationNewEdit With {.flagOpenMode = "New"}
            dialog.DocumentLocationEdited.Load("")
            dialog.Show()
            ' The button of the Incharged list, scaled with the dialog, draws its arrow inside its border.
            Dim arrow As Button = dialog.Controls.Find("cmbDLIncharged", True).Single().Controls.OfType(Of Panel).SelectMany(Function(p) p.Controls.OfType(Of Button)).Single()
            Using picture As New Drawing.Bitmap(arrow.Width, arrow.Height)
                arrow.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, arrow.Size))
                Dim inside As New Drawing.Rectangle(2, 2, arrow.Width - 4, arrow.Height - 4)
                Dim drawn As Boolean = Enumerable.Range(0, inside.Width * inside.Height).Any(Function(i) picture.GetPixel(inside.X + i Mod inside.Width, inside.Y + i \ inside.Width).GetBrightness() < 0.3F)
                Assert.True(drawn, arrow.Text & " not drawn in a button of " & arrow.Size.ToString())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SidePanelEventTileLaysOutWithoutALoop()
        ' An event of the main window's side panel, its tile made as ShowEvents makes it.
        Dim tile As New ctrlEventControl(New clsInfoPanelEvent With {.EventName = "Report to confirm", .EventTitle = "Report to confirm",
            .EventDescription = "Report to confirm by: OE 09001 Purifier overhaul"})
        Dim labels = tile.Controls.Find("tabpanEventBase", True).Single().Controls.OfType(Of DevExpress.XtraEditors.LabelControl)().ToList()
        ' A layout that never settles resizes its labels without end: past 100 resizes they stop fitting, so that it ends.
        Dim resized As Integer = 0
        For Each label In labels
            AddHandler label.SizeChanged, Sub(s, e)
                                              resized += 1
                                              If resized = 100 Then labels.ForEach(Sub(l) l.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None)
                                          End Sub
        Next
        Using window As New Form
            window.Controls.Add(tile)
            window.Show()
            Dim until As Date = Date.Now.AddSeconds(1)
            Do While Date.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        End Using
        Assert.True(resized < 100, resized & " label resizes")
    End Sub

    <Fact>
    Public Sub SidePanelScrollsToItsLastEvent()
        ' Six events listed by the main window's side panel, which is shown here in a window of its own and put back after.
        Dim main As frmZALVINIA = TestDatabases.Main
        Dim side As Control = main.Controls.Find("sidepanEvents", True).Single()
        Dim list As ScrollableControl = CType(side.Controls.Find("stpanEvents", True).Single(), ScrollableControl)
        main.EventsSideList.Clear()
        For i As Integer = 1 To 6
            main.EventsSideList.Add(New clsInfoPanelEvent With {.EventName = "Document to renew", .EventDescription = "Certificate " & i, .EventItemStamp = "D" & i})
        Next
        Using window As New Form With {.ClientSize = side.Size}
            window.Controls.Add(side)
            window.Show()
            Try
                main.ShowEvents()
                side.Visible = True ' as ShowEvents shows it once GetEvents has counted events
                Application.DoEvents()
                ' The list's scroll bar dragged to its end shows the last event whole.
                list.VerticalScroll.Value = list.VerticalScroll.Maximum - list.VerticalScroll.LargeChange + 1
                Dim last As Control = list.Controls(list.Controls.Count - 1)
                Assert.True(last.Top >= 0 AndAlso last.Bottom <= list.ClientSize.Height, last.Bounds.ToString() & " in " & list.ClientSize.ToString())
            Finally
                main.EventsSideList.Clear()
                main.ShowEvents(True)
                main.Controls.Add(side)
            End Try
        End Using
    End Sub

    Private Shared Function BottomInForm(control As Control) As Integer
        Dim bottom As Integer = control.Bottom
        Dim parent As Control = control.Parent
        While Not TypeOf parent Is Form
            bottom += parent.Top
            parent = parent.Parent
        End While
        Return bottom
    End Function
End Class
