' This partial class checks a MySQL login built from its stored server settings, rebuilds the
' notification list from its enabled flags, and runs per-vessel database conversions. Each
' conversion method walks Vessels by index and skips any vessel with an empty
' DatabaseConnectionString before calling the matching conversion function. The version-step
' methods record the new DBVersion on a vessel and save it with UpdateEdit only when that function
' returns True. The remaining methods act on the vessel whose name matches the argument and report
' start and finish times, or a record count, in a message box.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Folders"

#End Region

    ''' <summary>
    ''' Returns True only if the connection opened. A MySqlException shows a message box and returns
    ''' False, while any other exception type propagates to the caller.
    ''' </summary>
    Public Function TestConnectionMySQL() As Boolean
        Dim connString As String = ""
        ' Server, uid and pwd are always included. Timeout, port and database are appended only
        ' when non-empty, so with only a port set the string has the form
        ' Server=…;uid=…;pwd=…;port=….
        connString = "Server=" & _MySQLServer & ";uid=" & _MySQLLogin & ";pwd=" & _MySQLPassword
        If _MySQLTimeOut <> "" Then
            connString = connString & ";connectiontimeout=" & _MySQLTimeOut
        End If
        If _MySQLPort <> "" Then
            connString = connString & ";port=" & _MySQLPort
        End If
        If _MySQLUsersDatabase <> "" Then
            connString = connString & ";database=" & _MySQLUsersDatabase
        End If
        Dim result As Boolean
        Dim conn As New MySqlConnection(connString)
        Try
            conn.Open()
            result = True
        Catch ex As MySqlException
            ' Error numbers 0 and 1045 get fixed messages. Any other number shows the driver's own
            ' message text.
            Select Case ex.Number
                Case 0
                    XtraMessageBox.Show("Cannot connect to server - try later.")
                Case 1045
                    XtraMessageBox.Show("Invalid username/password, please try again.")
                Case Else
                    XtraMessageBox.Show(ex.Message)
            End Select
            result = False
        Finally
            ' Runs after both a successful and a failed Open, so the connection is never left open
            ' by this method.
            conn.Close()
        End Try
        Return result
    End Function

    Public Sub ReloadNotifications()
        ' Clearing first keeps repeated reloads from duplicating entries. With only the task and
        ' work order flags set, the list becomes "Task to report", "New work order".
        Notifications.Clear()
        ' The document flag adds two entries, one for new documents and one for new versions.
        If _NotificationDocument Then
            Notifications.Add("New document")
            Notifications.Add("New document version")
        End If
        If _NotificationTask Then
            Notifications.Add("Task to report")
        End If
        If _NotificationRequisitionOrder Then
            Notifications.Add("New requisition order")
        End If
        If _NotificationWorkOrder Then
            Notifications.Add("New work order")
        End If
        If _NotificationJobToReport Then
            Notifications.Add("Job to report")
        End If
        If _NotificationReportToConfirm Then
            Notifications.Add("Report to confirm")
        End If
        If _NotificationTransferToReport Then
            Notifications.Add("Transfer to complete")
        End If
    End Sub

    ''' <summary>
    ''' A vessel whose conversion returns False keeps its previous DBVersion and is not saved. Every
    ''' vessel with a connection string is attempted, whatever its current DBVersion.
    ''' </summary>
    Public Sub EnforceConvertDatabaseFrom20To25()
        Dim i As Integer = 0
        ' ElementAt(i).Value treats Vessels as an ordered sequence of key/value pairs and is
        ' called again for each property read.
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                If funConvertDatabaseFrom20To25(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString) Then
                    Vessels.ElementAt(i).Value.VesselStatus.DBVersion = "2.5"
                    Vessels.ElementAt(i).Value.UpdateEdit(False, "")
                End If
            End If
        Next
    End Sub

    Public Sub EnforceConvertDatabaseFrom25To27()
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                Dim success As Boolean = False
                ' The start time is taken before the conversion, and the modal box after it pauses
                ' the loop until dismissed. The box appears for failed conversions too, since it
                ' is shown before success is checked.
                Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                success = funConvertDatabaseFrom25To27(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString)
                XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If success Then
                    Vessels.ElementAt(i).Value.VesselStatus.DBVersion = "2.7"
                    Vessels.ElementAt(i).Value.UpdateEdit(False, "")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow as the 2.5-to-2.7 step, but sets DBVersion to 2.8 on success.
    ''' </summary>
    Public Sub EnforceConvertDatabaseFrom27To28()
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                Dim success As Boolean = False
                Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                success = funConvertDatabaseFrom27To28(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString)
                XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If success Then
                    Vessels.ElementAt(i).Value.VesselStatus.DBVersion = "2.8"
                    Vessels.ElementAt(i).Value.UpdateEdit(False, "")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow again, setting DBVersion to 2.9 on success.
    ''' </summary>
    Public Sub EnforceConvertDatabaseFrom28To29()
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                Dim success As Boolean = False
                Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                success = funConvertDatabaseFrom28To29(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString)
                XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If success Then
                    Vessels.ElementAt(i).Value.VesselStatus.DBVersion = "2.9"
                    Vessels.ElementAt(i).Value.UpdateEdit(False, "")
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs only for the named vessel when its DBMainVersion is at least 4 and its
    ''' EngineeringReportType is "Ver3". The conversion result is discarded, and no version field is
    ''' changed or saved here.
    ''' </summary>
    Public Sub EnforceConvertDailyReportsFrom31To40(VesselName As String)
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                ' VB's And evaluates all three comparisons even when an earlier one is False.
                If Vessels.ElementAt(i).Value.VesselStatus.DBMainVersion >= 4 And Vessels.ElementAt(i).Value.VesselStatus.EngineeringReportType = "Ver3" And Vessels.ElementAt(i).Value.VesselName = VesselName Then
                    Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                    funConvertDailyReportsFrom31To40(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.VesselPrefix, Vessels.ElementAt(i).Value.VesselStatus.IsTimetableVessel, Vessels.ElementAt(i).Value.DatabaseConnectionString)
                    XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next
    End Sub

    Public Sub EnforceConvertDailyReportsFrom51To52(VesselName As String)
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            ' No version check is made here, so the conversion runs for the named vessel whatever
            ' its recorded version, and nothing is saved afterwards.
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" And Vessels.ElementAt(i).Value.VesselName = VesselName Then
                Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                funConvertDatabaseFrom51To52(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString)
                XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Next
    End Sub

    Public Sub EnforceConvertDailyReportsFrom55To56(VesselName As String)
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" And Vessels.ElementAt(i).Value.VesselName = VesselName Then
                Dim startText As String = "Commenced: " & Now.ToShortTimeString()
                ' Unlike the other steps, this conversion also receives the vessel's
                ' VesselsConnectionString alongside its database connection string.
                funConvertDatabaseFrom55To56(Vessels.ElementAt(i).Value.VesselName, Vessels.ElementAt(i).Value.DatabaseConnectionString, Vessels.ElementAt(i).Value.VesselsConnectionString)
                XtraMessageBox.Show(startText & ", completed: " & Now.ToShortTimeString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows how many records funSolveProblems40 reports as converted for the named vessel, for
    ''' example "Converted: 12 records".
    ''' </summary>
    Public Sub SolveProblems40(VesselName As String)
        Dim i As Integer = 0
        For i = 0 To Vessels.Count - 1
            If Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" And Vessels.ElementAt(i).Value.VesselName = VesselName Then
                Dim converted As Integer = 0
                Dim resultText As String = "Converted: "
                ' The vessel object itself is passed to the function, not just its name and
                ' connection string.
                Dim vessel As clsVessel = Vessels.ElementAt(i).Value
                converted = funSolveProblems40(vessel)
                XtraMessageBox.Show(resultText & converted.ToString() & " records", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Next
    End Sub

End Class
