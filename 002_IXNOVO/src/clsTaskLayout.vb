' Reads, numbers, writes and deletes one row of the TasksLayouts table. The parameterless
' constructor takes the connection string from the current user's registry and starts a blank
' layout with a fresh GUID stamp; the other constructor takes a connection string and loads by
' stamp. Load also looks up the group name in TasksGroups from the first two digits of TaskNo, and
' SetTaskLayoutNumber works the other way, from group name to the next free number. UpdateNew,
' UpdateEdit and UpdateDelete return the rows affected, or a negative code when a precondition
' fails, or 0 after a database error has been shown in a message box.
Imports Microsoft.Win32

''' <summary>
''' One row of the TasksLayouts table, identified by ItemStamp. A layout's TaskNo is the two-digit
''' number of its task group followed by a two-digit count, and TaskString holds the numbers of
''' creators, receivers, confirmation, notifications and the private flag (see TaskLayoutToString).
''' </summary>
Public Class clsTaskLayout
    Implements IDisposable

    ''' <summary>
    ''' The row's key: every WHERE clause of Load, UpdateEdit and UpdateDelete matches on it, while
    ''' UpdateNew checks for duplicates by TaskNo instead.
    ''' </summary>
    Property ItemStamp As String
    ''' <summary>
    ''' Four characters when set by SetTaskLayoutNumber, e.g. "2104": group "21" and count "04".
    ''' </summary>
    Property TaskNo As String
    Property TaskName As String
    Property TaskDescription As String
    Property TaskString As String
    ''' <summary>
    ''' Not a column of TasksLayouts and never written by the update methods; it is filled from
    ''' TasksGroups by Load, or set by SetTaskLayoutNumber.
    ''' </summary>
    Property TaskGroupName As String
    ''' <summary>
    ''' Always the first two characters of TaskNo when filled by Load.
    ''' </summary>
    Property TaskGroupNumber As String
    ''' <summary>
    ''' When empty, Load and SetTaskLayoutNumber stop before touching the database, and the three
    ''' update methods return -4.
    ''' </summary>
    Property ConnectionString As String

    ''' <summary>
    ''' The order matters: procClear does not touch ItemStamp or ConnectionString, so the registry
    ''' value survives and the stamp is set last.
    ''' </summary>
    Public Sub New()

        RegistryLoad()

        procClear()
        _ItemStamp = Guid.NewGuid.ToString

    End Sub
    ''' <summary>
    ''' Reads the CS_VESSELSDB value, defaulting to an empty string, and passes it through funUnCode
    ''' before storing it as the connection string.
    ''' </summary>
    Private Sub RegistryLoad()
        Dim RegKey As RegistryKey

        Call RegistryCheck()
        RegKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ConnectionString = funUnCode(RegKey.GetValue("CS_VESSELSDB", ""))
        RegKey.Close()

    End Sub
    ''' <summary>
    ''' A non-empty stamp is loaded from the database; an empty stamp gets a fresh GUID.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        ' The connection string is set before Load, because Load returns early without it.
        _ConnectionString = VesselsConnectionString
        Load(ItemStamp)
    End Sub
    ''' <summary>
    ''' Blanks the text fields and both group fields; ItemStamp and ConnectionString are kept.
    ''' </summary>
    Private Sub procClear()
        _TaskNo = ""
        _TaskName = ""
        _TaskDescription = ""
        _TaskString = ""
        _TaskGroupName = ""
        _TaskGroupNumber = ""
    End Sub
    ''' <summary>
    ''' Uses the ConnectionString already held by the object. If no row matches, the stamp is kept
    ''' with blank fields.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String)
        procClear()
        ' An empty stamp means a new layout: it gets a GUID and nothing is read.
        If ItemStamp = "" Then
            _ItemStamp = Guid.NewGuid.ToString
            Exit Sub
        End If
        _ItemStamp = ItemStamp
        ' The stamp is kept even when there is no connection string, so an update later still uses
        ' it.
        If ConnectionString = "" Then Exit Sub

        Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand("SELECT * FROM TasksLayouts WHERE ItemStamp=@ItemStamp", SqlConn)
        SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            SqlConn.Open()
            Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            ' Only the first matching row is read; the group fields are left blank by procClear
            ' when no row matches.
            If DataReader.Read = True Then
                _TaskNo = DataReader.Item("TaskNo").ToString()
                _TaskName = DataReader.Item("TaskName").ToString()
                _TaskDescription = DataReader.Item("TaskDescription").ToString()
                _TaskString = DataReader.Item("TaskString").ToString()
            End If
            DataReader.Close()

            ' The group is the one whose TaskNo starts the layout's TaskNo.
            If _TaskNo.Length >= 2 Then
                ' TaskNo "2104" gives group number "21", which is then looked up as a TaskNo of
                ' TasksGroups.
                _TaskGroupNumber = _TaskNo.Substring(0, 2)
                Dim SqlComm2 As New SqlClient.SqlCommand("SELECT TaskName FROM TasksGroups WHERE TaskNo=@TaskNo", SqlConn)
                SqlComm2.Parameters.AddWithValue("@TaskNo", _TaskGroupNumber)
                Dim GroupName As Object = SqlComm2.ExecuteScalar()
                ' A missing group or a null name leaves TaskGroupName empty.
                If GroupName IsNot Nothing AndAlso GroupName IsNot DBNull.Value Then _TaskGroupName = GroupName.ToString
            End If
            SqlConn.Close()
        Catch ex As Exception
            ' Fields read before the failure keep their values; the error is only shown.
            SqlConn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the group of the layout by its name and gives the layout the next free number in that
    ''' group: group "21" with layouts 2101 and 2103 gives 2104.
    ''' </summary>
    Public Sub SetTaskLayoutNumber(ByVal TaskGroupName As String)
        ' The name is kept even when no group is found or there is no connection string.
        _TaskGroupName = TaskGroupName
        If ConnectionString = "" Then Exit Sub

        Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
        Try
            SqlConn.Open()
            Dim SqlComm As New SqlClient.SqlCommand("SELECT TaskNo FROM TasksGroups WHERE TaskName=@TaskName", SqlConn)
            SqlComm.Parameters.AddWithValue("@TaskName", TaskGroupName)
            Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            ' If no two-character group carries this name, the number stays empty, so the LIKE
            ' pattern below is just "%" and every layout number counts.
            _TaskGroupNumber = ""
            Do While DataReader.Read = True
                ' Headings have a one-character TaskNo; only two-character groups hold layouts.
                If DataReader.Item("TaskNo").ToString.Length = 2 Then _TaskGroupNumber = DataReader.Item("TaskNo").ToString
            Loop
            DataReader.Close()

            Dim LastCount As Integer = 0
            ' The pattern is the group number followed by %, so group "21" matches 2101, 2103 and
            ' also any longer number starting with 21.
            Dim SqlComm2 As New SqlClient.SqlCommand("SELECT TaskNo FROM TasksLayouts WHERE TaskNo LIKE @TaskNo", SqlConn)
            SqlComm2.Parameters.AddWithValue("@TaskNo", _TaskGroupNumber & "%")
            DataReader = SqlComm2.ExecuteReader()
            Do While DataReader.Read = True
                Dim LayoutNo As String = DataReader.Item("TaskNo").ToString
                ' Only four-character numbers whose last two characters are numeric count, so a
                ' five-character number sharing the prefix is ignored.
                If LayoutNo.Length = 4 AndAlso IsNumeric(LayoutNo.Substring(2, 2)) AndAlso CInt(LayoutNo.Substring(2, 2)) > LastCount Then
                    LastCount = CInt(LayoutNo.Substring(2, 2))
                End If
            Loop
            DataReader.Close()
            SqlConn.Close()

            ' With no layouts in the group the count starts at 0 and the result is e.g. "2101";
            ' the "00" format pads single digits, and a count past 99 gives three digits, e.g.
            ' "21100".
            _TaskNo = _TaskGroupNumber & (LastCount + 1).ToString("00")
        Catch ex As Exception
            SqlConn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a layout string with the same rules as clsTAItems.TaskLayoutFromString.
    ''' </summary>
    Public Function TaskLayoutFromString(ByVal TaskLayoutString As String) As structTaskLayoutFromString
        ' A clsTAItems is built with two empty strings only to use its parser.
        Return New clsTAItems("", "").TaskLayoutFromString(TaskLayoutString)
    End Function

    ''' <summary>
    ''' Writes each section as Chr(135), its three-letter code, Chr(134) and the number, in the
    ''' order FRM, TOO, CON, NOT, PRI, so that TaskLayoutFromString reads it back. Confirmation and
    ''' the private flag are written as 1 or 0.
    ''' </summary>
    Public Function TaskLayoutToString(ByVal TaskLayout As structTaskLayoutFromString) As String
        ' A layout with 2 creators, 3 receivers, confirmation, 0 notifications and not private
        ' gives the sections FRM 2, TOO 3, CON 1, NOT 0, PRI 0, each code and value set off by the
        ' two separator characters.
        Return Chr(135) & "FRM" & Chr(134) & TaskLayout.CreatorsNumber.ToString &
            Chr(135) & "TOO" & Chr(134) & TaskLayout.ReceiversNumber.ToString &
            Chr(135) & "CON" & Chr(134) & If(TaskLayout.Confirmation, "1", "0") &
            Chr(135) & "NOT" & Chr(134) & TaskLayout.NotificationsNumber.ToString &
            Chr(135) & "PRI" & Chr(134) & If(TaskLayout.PrivateTask, "1", "0")
    End Function

    ''' <summary>
    ''' The duplicate check is on TaskNo, so the number from SetTaskLayoutNumber must be set first;
    ''' it returns the insert's row count (1 on success), -1 when the number is already used, -4
    ''' without a connection string, 0 after an error.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString = "" Then Return -4
        Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand("SELECT * FROM TasksLayouts WHERE TaskNo=@TaskNo", SqlConn)
        SqlComm.Parameters.AddWithValue("@TaskNo", _TaskNo)
        Try
            SqlConn.Open()
            Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            If DataReader.Read = False Then
                DataReader.Close()
                Dim SqlComm2 As New SqlClient.SqlCommand("INSERT INTO TasksLayouts (ItemStamp, TaskNo, TaskName, TaskDescription, TaskString) VALUES (@ItemStamp, @TaskNo, @TaskName, @TaskDescription, @TaskString)", SqlConn)
                procAddParameters(SqlComm2)
                Dim res As Integer = SqlComm2.ExecuteNonQuery()
                SqlConn.Close()
                Return res
            Else
                DataReader.Close()
                SqlConn.Close()
                Return -1
            End If
        Catch ex As Exception
            SqlConn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Returns -2 when no row has this stamp; TaskNo is rewritten without checking whether another
    ''' row uses it.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Return funExecuteOnExisting("UPDATE TasksLayouts SET TaskNo=@TaskNo, TaskName=@TaskName, TaskDescription=@TaskDescription, TaskString=@TaskString WHERE ItemStamp=@ItemStamp", -2)
    End Function
    ''' <summary>
    ''' Returns -3 when no row has this stamp.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        Return funExecuteOnExisting("DELETE FROM TasksLayouts WHERE ItemStamp=@ItemStamp", -3)
    End Function
    Private Function funExecuteOnExisting(ByVal SqlText As String, ByVal NotFoundResult As Integer) As Integer
        If ConnectionString = "" Then Return -4
        Dim SqlConn As SqlClient.SqlConnection = New SqlClient.SqlConnection(ConnectionString)
        Dim SqlComm As New SqlClient.SqlCommand("SELECT * FROM TasksLayouts WHERE ItemStamp=@ItemStamp", SqlConn)
        SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        Try
            SqlConn.Open()
            Dim DataReader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            If DataReader.Read = True Then
                DataReader.Close()
                Dim SqlComm2 As New SqlClient.SqlCommand(SqlText, SqlConn)
                procAddParameters(SqlComm2)
                Dim res As Integer = SqlComm2.ExecuteNonQuery()
                SqlConn.Close()
                Return res
            Else
                DataReader.Close()
                SqlConn.Close()
                Return NotFoundResult
            End If
        Catch ex As Exception
            SqlConn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' The parameter names must match those in the INSERT, UPDATE and DELETE texts.
    ''' </summary>
    Private Sub procAddParameters(ByVal SqlComm As SqlClient.SqlCommand)
        SqlComm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
        SqlComm.Parameters.AddWithValue("@TaskNo", _TaskNo)
        SqlComm.Parameters.AddWithValue("@TaskName", _TaskName)
        SqlComm.Parameters.AddWithValue("@TaskDescription", _TaskDescription)
        SqlComm.Parameters.AddWithValue("@TaskString", _TaskString)
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ''' <summary>
    ''' The object holds no open connection or other resource between calls, so disposing only sets
    ''' the flag.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class

''' <summary>
''' The numbers a task layout string holds (see clsTAItems.TaskLayoutFromString and
''' clsTaskLayout.TaskLayoutToString).
''' </summary>
Public Structure structTaskLayoutFromString
    ''' <summary>
    ''' Creators, receivers and notifications are written as decimal numbers; Confirmation and
    ''' PrivateTask as 1 or 0 (see TaskLayoutToString).
    ''' </summary>
    Dim CreatorsNumber As Integer
    Dim ReceiversNumber As Integer
    Dim NotificationsNumber As Integer
    Dim Confirmation As Boolean
    Dim PrivateTask As Boolean
End Structure
