' Holds one row of the TasksScenarios table in memory and moves it between the database and the
' user interface. The constructors and Load fill the properties by ItemStamp or by ScenarioName.
' UpdateNew, UpdateEdit and UpdateDelete write the properties back and return a row count or a
' negative code. GetScenarioDetailsDisplayed turns the delimited ScenarioDetails text into
' readable lines. Each database method opens its own SqlConnection from ConnectionString, which
' must be non-empty, normally set by a constructor, before Load or any update queries. Errors
' raised inside the Try blocks are shown in an XtraMessageBox instead of being thrown to the
' caller.
Imports DevExpress.XtraEditors

Public Class clsTaskScenario
    Implements IDisposable

#Region "General Public Variables"
    ''' <summary>
    ''' Key of the row; UpdateEdit and UpdateDelete locate the row only by this value. The
    ''' parameterless constructor and the empty-input paths fill it with a new Guid string.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' UpdateNew refuses to insert when a row with this name already exists, and the three-argument
    ''' constructor can look a scenario up by it.
    ''' </summary>
    Public Property ScenarioName As String
    Public Property ScenarioDescription As String
    ''' <summary>
    ''' Raw text made of elements separated by Chr(166); GetScenarioDetailsDisplayed parses it into
    ''' readable lines.
    ''' </summary>
    Public Property ScenarioDetails As String
    ''' <summary>
    ''' Derived from ScenarioDetails and never written by the update methods. Changing
    ''' ScenarioDetails does not refresh it until GetScenarioDetailsDisplayed is called again.
    ''' </summary>
    Public Property ScenarioDetailsDisplayed As String

    ''' <summary>
    ''' Auto-property whose backing field _ConnectionString is read and written directly by the
    ''' methods below. When it is empty, the loaders skip their query and the updates return -4.
    ''' </summary>
    Public Property ConnectionString As String
#End Region

#Region "Private Load Global Parameters Methods"
    ''' <summary>
    ''' Runs RegistryCheck first, then reads the CS_VESSELSDB value from the current user's
    ''' ConnectionStrings key. It uses an empty string when the value is absent and passes the value
    ''' through funUnCode before storing it as ConnectionString.
    ''' </summary>
    Private Sub RegistryLoad()
        Call RegistryCheck()
        Dim ProgId As Microsoft.Win32.RegistryKey
        ProgId = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ConnectionString = funUnCode(CStr(ProgId.GetValue("CS_VESSELSDB", "")))
        ProgId.Close()
    End Sub
#End Region

#Region "Public Overloaded New Methods"
    ''' <summary>
    ''' Creates an unsaved scenario: the connection string comes from the registry, the stamp is a
    ''' new Guid and every text field starts empty, ready for UpdateNew.
    ''' </summary>
    Public Sub New()
        Call RegistryLoad()
        Me.ItemStamp = Guid.NewGuid.ToString
        Me.ScenarioName = ""
        Me.ScenarioDescription = ""
        Me.ScenarioDetails = ""
        Me.ScenarioDetailsDisplayed = ""
    End Sub

    ''' <summary>
    ''' Loads an existing scenario by ItemStamp using the given connection string. An empty stamp
    ''' produces a blank scenario with a new Guid and no query. If no row matches, the given stamp
    ''' is kept and the text fields are cleared, so a later UpdateNew would insert under that stamp.
    ''' With a stamp but an empty connection string, no query runs and the text properties stay
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String)
        If ItemStamp <> "" Then
            Me.ItemStamp = ItemStamp
            ConnectionString = VesselsConnectionString
            If _ConnectionString <> "" Then
                Dim SQLCom As String
                ' The connection is built outside the Try, so an exception from its constructor
                ' reaches the caller instead of the message box.
                Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
                SQLCom = "SELECT * FROM TasksScenarios WHERE ItemStamp=@ItemStamp"
                Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
                SQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SQLCon.Open()
                    Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                    ' Only the first returned row is read.
                    If SQLRead.Read() = True Then
                        'Read Load - Fields Inicjate
                        If SQLRead("ScenarioName") Is DBNull.Value Then
                            Me.ScenarioName = ""
                        Else
                            Me.ScenarioName = SQLRead("ScenarioName").ToString
                        End If

                        If SQLRead("ScenarioDescription") Is DBNull.Value Then
                            Me.ScenarioDescription = ""
                        Else
                            Me.ScenarioDescription = SQLRead("ScenarioDescription").ToString
                        End If

                        ' ScenarioDetails must be assigned before the display text is built just
                        ' below. GetScenarioDetailsDisplayed reads the _ScenarioDetails backing
                        ' field and queries Positions on a second connection while this reader is
                        ' still open.
                        If SQLRead("ScenarioDetails") Is DBNull.Value Then
                            Me.ScenarioDetails = ""
                        Else
                            Me.ScenarioDetails = SQLRead("ScenarioDetails").ToString
                        End If

                        'Scenario Details to Display
                        Me.ScenarioDetailsDisplayed = GetScenarioDetailsDisplayed()
                    Else
                        Me.ScenarioName = ""
                        Me.ScenarioDescription = ""
                        Me.ScenarioDetails = ""
                        Me.ScenarioDetailsDisplayed = ""
                        _ConnectionString = VesselsConnectionString
                    End If

                    SQLRead.Close()
                    SQLCon.Close()
                Catch ex As Exception
                    SQLCon.Close()
                    ' Any failure while opening, reading or building the display text lands here.
                    ' Properties assigned before the failure keep their values.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.ScenarioName = ""
            Me.ScenarioDescription = ""
            Me.ScenarioDetails = ""
            Me.ScenarioDetailsDisplayed = ""
            _ConnectionString = VesselsConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Loads by ScenarioName instead of stamp. Passing False for UpdateDetailsDiplayed skips
    ''' GetScenarioDetailsDisplayed, and with it one Positions query per role entry, leaving
    ''' ScenarioDetailsDisplayed empty. When no row has this name, the name is kept with a new Guid
    ''' and blank fields, which suits a following UpdateNew. An empty name gives a fully blank
    ''' scenario and leaves the connection string unset.
    ''' </summary>
    Public Sub New(ByVal ScenarioName As String, ByVal VesselsConnectionString As String, ByVal UpdateDetailsDiplayed As Boolean)
        If ScenarioName <> "" Then
            Me.ScenarioName = ScenarioName
            _ConnectionString = VesselsConnectionString
            If _ConnectionString <> "" Then
                Dim SQLCom As String
                Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
                SQLCom = "SELECT * FROM TasksScenarios WHERE ScenarioName=@ScenarioName"
                Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
                SQLCmd.Parameters.AddWithValue("@ScenarioName", _ScenarioName)
                Try
                    SQLCon.Open()
                    Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                    ' If several rows share the name, only the first one returned is used.
                    If SQLRead.Read() = True Then
                        'Read Load - Fields Inicjate
                        If SQLRead("ItemStamp") Is DBNull.Value Then
                            ' A NULL stamp in the database becomes an empty stamp here, and
                            ' UpdateEdit and UpdateDelete would then search for that empty value.
                            _ItemStamp = ""
                        Else
                            _ItemStamp = SQLRead("ItemStamp").ToString
                        End If

                        If SQLRead("ScenarioDescription") Is DBNull.Value Then
                            Me.ScenarioDescription = ""
                        Else
                            Me.ScenarioDescription = SQLRead("ScenarioDescription").ToString
                        End If

                        If SQLRead("ScenarioDetails") Is DBNull.Value Then
                            Me.ScenarioDetails = ""
                        Else
                            Me.ScenarioDetails = SQLRead("ScenarioDetails").ToString
                        End If

                        'Scenario Details to Display
                        Select Case UpdateDetailsDiplayed
                            Case True
                                Me.ScenarioDetailsDisplayed = GetScenarioDetailsDisplayed()
                            Case Else
                                Me.ScenarioDetailsDisplayed = ""
                        End Select
                    Else
                        Me.ItemStamp = Guid.NewGuid.ToString
                        Me.ScenarioDescription = ""
                        Me.ScenarioDetails = ""
                        Me.ScenarioDetailsDisplayed = ""
                    End If

                    SQLRead.Close()
                    SQLCon.Close()
                Catch ex As Exception
                    SQLCon.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            Me.ItemStamp = Guid.NewGuid.ToString
            Me.ScenarioName = ""
            Me.ScenarioDescription = ""
            Me.ScenarioDetails = ""
            Me.ScenarioDetailsDisplayed = ""
        End If
    End Sub
#End Region

#Region "Public Load Methods"
    ''' <summary>
    ''' Reloads this instance by stamp using the connection string it already holds; unlike the
    ''' constructors it takes none. An empty stamp resets the instance to a blank scenario with a
    ''' fresh Guid. With an empty connection string only the stamp changes, and the other fields
    ''' keep their previous values.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            If _ConnectionString <> "" Then
                Dim SQLCom As String
                Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
                SQLCom = "SELECT * FROM TasksScenarios WHERE ItemStamp=@ItemStamp"
                Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
                SQLCmd.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    SQLCon.Open()
                    Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                    If SQLRead.Read() = True Then
                        'Read Load - Fields Inicjate
                        If SQLRead("ScenarioName") Is DBNull.Value Then
                            _ScenarioName = ""
                        Else
                            _ScenarioName = SQLRead("ScenarioName").ToString
                        End If

                        If SQLRead("ScenarioDescription") Is DBNull.Value Then
                            _ScenarioDescription = ""
                        Else
                            _ScenarioDescription = SQLRead("ScenarioDescription").ToString
                        End If

                        If SQLRead("ScenarioDetails") Is DBNull.Value Then
                            _ScenarioDetails = ""
                        Else
                            _ScenarioDetails = SQLRead("ScenarioDetails").ToString
                        End If

                        'Scenario Details to Display
                        _ScenarioDetailsDisplayed = GetScenarioDetailsDisplayed()
                    Else
                        ' When no row matches, the passed stamp stays and the fields are cleared,
                        ' so values from an earlier load do not survive.
                        _ScenarioName = ""
                        _ScenarioDescription = ""
                        _ScenarioDetails = ""
                        _ScenarioDetailsDisplayed = ""
                    End If

                    SQLRead.Close()
                    SQLCon.Close()
                Catch ex As Exception
                    SQLCon.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _ScenarioName = ""
            _ScenarioDescription = ""
            _ScenarioDetails = ""
            _ScenarioDetailsDisplayed = ""
        End If
    End Sub
#End Region

#Region "Public Update Methods"
    ''' <summary>
    ''' Inserts this scenario unless a row with the same ScenarioName already exists. Returns the
    ''' count from ExecuteNonQuery, -1 for a duplicate name and -4 for an empty connection string.
    ''' After a caught exception the function ends without a Return, so the caller receives the
    ''' Integer default 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SQLCom As String
            Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
            SQLCom = "SELECT * FROM TasksScenarios WHERE ScenarioName=@ScenarioName"
            Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
            SQLCmd.Parameters.AddWithValue("@ScenarioName", Me.ScenarioName)
            Try
                SQLCon.Open()
                Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                ' The reader must be closed before the INSERT runs on the same connection, because
                ' a SqlConnection allows only one open reader at a time unless MARS is enabled.
                If SQLRead.Read() = False Then
                    SQLRead.Close()
                    ' There is no column list, so the values must match the table's column order
                    ' and count: stamp, name, description, details.
                    SQLCom = "INSERT INTO TasksScenarios VALUES (@ItemStamp, @ScenarioName, @ScenarioDescription, @ScenarioDetails)"
                    SQLCmd = New SqlClient.SqlCommand(SQLCom, SQLCon)
                    SQLCmd.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                    SQLCmd.Parameters.AddWithValue("@ScenarioName", Me.ScenarioName)
                    SQLCmd.Parameters.AddWithValue("@ScenarioDescription", Me.ScenarioDescription)
                    SQLCmd.Parameters.AddWithValue("@ScenarioDetails", Me.ScenarioDetails)
                    Dim N As Integer = SQLCmd.ExecuteNonQuery()
                    SQLCon.Close()
                    Return N
                Else
                    SQLRead.Close()
                    SQLCon.Close()
                    Return -1
                End If
            Catch ex As Exception
                SQLCon.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'ConnectionString error
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the name, description and details of the row whose ItemStamp equals this
    ''' instance's stamp. Returns the affected row count, -2 when no row has that stamp, -4 for an
    ''' empty connection string and 0 after a caught exception. Unlike UpdateNew, it does not check
    ''' whether another row already uses the name. SET assigns the stamp back to itself, so the key
    ''' never changes.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SQLCom As String
            Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
            SQLCom = "SELECT * FROM TasksScenarios WHERE ItemStamp=@ItemStamp"
            Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
            SQLCmd.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
            Try
                SQLCon.Open()
                Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                If SQLRead.Read = True Then
                    SQLRead.Close()
                    SQLCom = "UPDATE TasksScenarios SET ItemStamp=@ItemStamp, ScenarioName=@ScenarioName, ScenarioDescription=@ScenarioDescription, ScenarioDetails=@ScenarioDetails WHERE ItemStamp=@ItemStamp"
                    SQLCmd = New SqlClient.SqlCommand(SQLCom, SQLCon)
                    SQLCmd.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                    SQLCmd.Parameters.AddWithValue("@ScenarioName", Me.ScenarioName)
                    SQLCmd.Parameters.AddWithValue("@ScenarioDescription", Me.ScenarioDescription)
                    SQLCmd.Parameters.AddWithValue("@ScenarioDetails", Me.ScenarioDetails)
                    Dim N As Integer = SQLCmd.ExecuteNonQuery()
                    SQLCon.Close()
                    Return N
                Else
                    SQLRead.Close()
                    SQLCon.Close()
                    Return -2
                End If
            Catch ex As Exception
                SQLCon.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'ConnectionString error
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Deletes the row with this instance's stamp after confirming it exists. Returns the deleted
    ''' row count, -3 when the stamp is not found, -4 for an empty connection string and 0 after a
    ''' caught exception. The in-memory properties are left as they were.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim SQLCom As String
            Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
            SQLCom = "SELECT * FROM TasksScenarios WHERE ItemStamp=@ItemStamp"
            Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
            SQLCmd.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
            Try
                SQLCon.Open()
                Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                If SQLRead.Read = True Then
                    SQLRead.Close()
                    ' T-SQL accepts DELETE without FROM.
                    SQLCom = "DELETE TasksScenarios WHERE ItemStamp=@ItemStamp"
                    SQLCmd = New SqlClient.SqlCommand(SQLCom, SQLCon)
                    SQLCmd.Parameters.AddWithValue("@ItemStamp", Me.ItemStamp)
                    Dim N As Integer = SQLCmd.ExecuteNonQuery()
                    SQLCon.Close()
                    Return N
                Else
                    SQLRead.Close()
                    SQLCon.Close()
                    Return -3
                End If
            Catch ex As Exception
                SQLCon.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'ConnectionString error
            Return -4
        End If
    End Function
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Turns a position prefix into a display name by reading the PositionPolish column of the
    ''' matching Positions row; a NULL value gives an empty string. When no row matches, AD becomes
    ''' Administrator and XX becomes None. Any other unknown prefix leaves the Select without a
    ''' Return, so the function yields Nothing, which the &amp; concatenations in
    ''' GetScenarioDetailsDisplayed treat as empty. Each call opens a new connection.
    ''' </summary>
    Private Function funFixOwnerPositionDisplayed(ByVal PositionPrefix As String) As String
        If PositionPrefix <> "" Then
            If _ConnectionString <> "" Then
                Dim SQLCom As String
                Dim SQLCon As SqlClient.SqlConnection = New SqlClient.SqlConnection(_ConnectionString)
                SQLCom = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                Dim SQLCmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLCom, SQLCon)
                SQLCmd.Parameters.AddWithValue("@Prefix", PositionPrefix)
                Try
                    SQLCon.Open()
                    Dim SQLRead As SqlClient.SqlDataReader = SQLCmd.ExecuteReader()
                    ' Returns from inside the Try still run the Finally block, which closes the
                    ' connection.
                    If SQLRead.Read() = True Then
                        If SQLRead("PositionPolish") Is DBNull.Value Then
                            Return ""
                        Else
                            Return SQLRead("PositionPolish").ToString
                        End If
                    Else
                        Select Case PositionPrefix
                            Case "AD"
                                'Administrator
                                Return "Administrator"
                            Case "XX"
                                Return "None"
                            Case ""
                                Return ""
                            Case Else
                                SQLRead.Close()
                                SQLCon.Close()
                        End Select
                    End If
                Catch ex As Exception
                    ' On failure the error is shown and the role line gets an empty name rather
                    ' than stopping the display build.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return ""
                Finally
                    SQLCon.Close()
                End Try
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Builds readable text from _ScenarioDetails in two passes. The first pass splits the string
    ''' on Chr(166) into Details. The second walks Details for marker elements and appends labelled
    ''' lines, each ending in Chr(10). Callers can use it to refresh ScenarioDetailsDisplayed after
    ''' changing ScenarioDetails. An empty ScenarioDetails returns an empty string without any
    ''' database access.
    ''' </summary>
    Public Function GetScenarioDetailsDisplayed() As String
        If _ScenarioDetails <> "" Then
            'ScenariosDetailsDisplayed
            Dim TestOfSensors As String = "" 'Display this variable below;
            Dim Details As New ArrayList
            Dim Element As String = ""

            'Load Scenario Details to Details (as string table)
            For i As Integer = 0 To _ScenarioDetails.Length - 1
                ' The split runs character by character, and each Chr(166) closes the current
                ' element, so adjacent separators produce empty elements. For example, "A" &
                ' Chr(166) & Chr(166) & "B" yields A, an empty string and B.
                If _ScenarioDetails.Substring(i, 1) = Chr(166) Then
                    Details.Add(Element)
                    Element = ""
                Else
                    Element = Element & _ScenarioDetails.Substring(i, 1)
                End If
            Next
            ' Because the final element is always added, a string ending in Chr(166) yields a
            ' trailing empty element, and a string with no separator yields a single element.
            Details.Add(Element) 'Last Element

            ' These flags record whether the Realization, Confirmation and Notification headings
            ' were already written, so later entries of the same role add only indented lines.
            ' Creation has no such flag and repeats its heading for every FRM entry.
            Dim RL_Realization, RL_Confirmation, RL_Notification As Boolean

            RL_Realization = False
            RL_Confirmation = False
            RL_Notification = False

            'Create Scenario Details Display for Human to read Scenario Details.
            For i As Integer = 0 To Details.Count - 1
                ' A marker must equal the whole element, and its values are read from the
                ' following elements by offset. The loop does not skip those value elements, so
                ' they are compared against the markers too and only matter if one equals a
                ' marker. LayoutNumber and LayoutName take the next element as their value.
                If Details(i).ToString = Chr(134) & Chr(134) & "LayoutNumber" Then
                    TestOfSensors = TestOfSensors & "Layout number: " & Details(i + 1).ToString & Chr(10)
                End If

                If Details(i).ToString = Chr(134) & Chr(134) & "LayoutName" Then
                    TestOfSensors = TestOfSensors & "Layout name: " & Details(i + 1).ToString & Chr(10) & Chr(10)
                End If

                If Details(i).ToString = Chr(135) & Chr(135) & "Table" Then
                    TestOfSensors = TestOfSensors & "Persons involved:" & Chr(10)
                End If

                ' A role entry spans the marker, a position prefix resolved through
                ' funFixOwnerPositionDisplayed, an optional free-text line, a mail flag and a mail
                ' address, and at least three elements must follow the marker. Example: TOO
                ' followed by AD, an empty text and 0, with no AD row in Positions, gives
                ' Realization:, then two-space-indented Administrator, then Mail notification: No.
                ' A flag other than 0 or 1 writes no mail line, and the address element is read
                ' only when the flag is 1.
                If Details(i).ToString = Chr(135) & "FRM" Then
                    TestOfSensors = TestOfSensors & "Creation:" & Chr(10)
                    TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                    If Details(i + 2).ToString <> "" Then
                        TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                    End If
                    If Details(i + 3).ToString = "0" Then
                        TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                    End If
                    If Details(i + 3).ToString = "1" Then
                        TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                        TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                    End If
                End If

                ' The first TOO entry writes the Realization heading and sets RL_Realization. Any
                ' later TOO entry appends only its indented lines at its own position in the text,
                ' so entries stay under one heading only when they are stored consecutively.
                If Details(i).ToString = Chr(135) & "TOO" Then
                    If RL_Realization = False Then
                        TestOfSensors = TestOfSensors & "Realization:" & Chr(10)
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                        RL_Realization = True
                    Else
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                    End If
                End If

                ' Same pattern as TOO, under the Confirmation heading and the RL_Confirmation
                ' flag.
                If Details(i).ToString = Chr(135) & "CON" Then
                    If RL_Confirmation = False Then
                        TestOfSensors = TestOfSensors & "Confirmation:" & Chr(10)
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                        RL_Confirmation = True
                    Else
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                    End If
                End If

                ' Same pattern as TOO, under the Notification heading and the RL_Notification
                ' flag.
                If Details(i).ToString = Chr(135) & "NOT" Then
                    If RL_Notification = False Then
                        TestOfSensors = TestOfSensors & "Notification:" & Chr(10)
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                        RL_Notification = True
                    Else
                        TestOfSensors = TestOfSensors & "  " & funFixOwnerPositionDisplayed(Details(i + 1).ToString) & Chr(10)
                        If Details(i + 2).ToString <> "" Then
                            TestOfSensors = TestOfSensors & "  " & Details(i + 2).ToString & Chr(10)
                        End If
                        If Details(i + 3).ToString = "0" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: No" & Chr(10)
                        End If
                        If Details(i + 3).ToString = "1" Then
                            TestOfSensors = TestOfSensors & "  Mail notification: Yes" & Chr(10)
                            TestOfSensors = TestOfSensors & "  Mail address: " & Details(i + 4).ToString & Chr(10)
                        End If
                    End If
                End If

            Next

            ' The accumulated text is empty when no marker was found among the elements.
            Return TestOfSensors
        Else
            Return ""
        End If
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call so that later calls are recognised.
    ''' </summary>
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' The class keeps no connection or reader open between calls, so the first-call branch has
    ''' nothing to release.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
