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
