Imports System.Windows.Forms
Imports Xunit

''' <summary>Jobs of the vessel window: a new daily report's users.</summary>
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
End Class
