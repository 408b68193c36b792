Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient

''' <summary>
''' Common helpers shared by the frames, dialogs and classes: access rights, saved window sizes,
''' registry keys, stored password encoding, connection tests and small string, number and time
''' conversions.
''' </summary>
Public Module modCom

#Region "STRUCTURES AND ENUMERATIONS"
    ''' <summary>
    ''' One chunk of a list split by ParseRangeToArray. Both bounds are inclusive indexes.
    ''' </summary>
    Public Structure structParseRangeDataRow
        Public RangeFrom As Integer
        Public RangeTo As Integer
    End Structure

    ''' <summary>
    ''' Next version of a document: the count ("02") and the text shown ("Ver. 02").
    ''' </summary>
    Public Structure structNewVersionResult
        Public NewVersionCount As String
        Public NewVersionNumber As String
    End Structure

    ''' <summary>
    ''' Result of adding a document version: 1 copied, 0 not copied, -1 failed; and the stamp of the
    ''' version written.
    ''' </summary>
    Public Structure structAddNewVersionResult
        Public CopyResult As Integer
        Public VersionItemStamp As String
    End Structure

    ''' <summary>
    ''' Result of enclosing a file in the documents folder: the file's new name, its full path, the
    ''' folder, and whether the copy succeeded.
    ''' </summary>
    Public Structure structEncloseFileResult
        Public EncloseFileName As String
        Public EncloseFilePath As String
        Public EnclosePath As String
        Public CopyResult As Boolean
    End Structure

    ''' <summary>
    ''' Outcome of one vessel's autosynchronization: 1 synchronized, 0 not synchronized, -1 canceled,
    ''' and the text shown for it.
    ''' </summary>
    Public Structure structAutosynchronizationResult
        Public SyncResult As Integer
        Public SyncDescription As String
    End Structure

    ''' <summary>
    ''' How many instances of a frame may be open at once (the MaxInstances of ManageFrame).
    ''' </summary>
    Public Enum enumeratorAccessLevel As Integer
        enumOnlyOneInstanceEditable = 1
        enumMultiInstancesNoEditable = 2
    End Enum
#End Region

#Region "ACCESS"
    ''' <summary>
    ''' Tells whether a user of the given access level ("0" user ... "9" administrator) may use the
    ''' control of the frame. The rights are the L0-L9 flags of the AccessDetails row with that
    ''' FrameName and ControlName. An access point with no row keeps the defaults of a new
    ''' clsLevelAccessDetails: only level 9 is granted. A level outside 0-9 or a failed read is
    ''' refused.
    ''' </summary>
    Public Function GetAccessGranted(ByVal FrameName As String, ByVal ControlName As String, ByVal AccessLevel As String, ByVal ConnectionString As String) As Boolean
        Dim Level As Integer
        If AccessLevel Is Nothing OrElse Not Integer.TryParse(AccessLevel.Trim, Level) OrElse Level < 0 OrElse Level > 9 Then
            Return False
        End If

        Dim Granted As Boolean = (Level = 9)
        If ConnectionString = "" Then Return Granted

        Dim CONN As New SqlConnection(ConnectionString)
        Dim CMD As New SqlCommand("SELECT L0, L1, L2, L3, L4, L5, L6, L7, L8, L9 FROM AccessDetails WHERE FrameName=@FrameName AND ControlName=@ControlName", CONN)
        CMD.Parameters.AddWithValue("@FrameName", FrameName)
        CMD.Parameters.AddWithValue("@ControlName", ControlName)
        Try
            CONN.Open()
            Dim SQLReader As SqlDataReader = CMD.ExecuteReader()
            If SQLReader.Read Then
                Dim Value As Object = SQLReader.Item("L" & Level.ToString)
                If Value Is DBNull.Value Then
                    ' As in clsLevelAccessDetails, NULL reads as False but for L9.
                    Granted = (Level = 9)
                Else
                    Granted = CBool(Value)
                End If
            End If
            SQLReader.Close()
        Catch ex As Exception
            Granted = False
        Finally
            CONN.Close()
        End Try
        Return Granted
    End Function
#End Region

#Region "FORMS"
    Private Const FramesRegistryKey As String = "Software\ZALVINIA\Frames\"

    ''' <summary>
    ''' The "Save frames positions" option (Options, View), True when never set.
    ''' </summary>
    Private Function IsSaveFramesPositions() As Boolean
        Dim ViewKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\View")
        If ViewKey Is Nothing Then Return True
        Try
            Return CBool(ViewKey.GetValue("GeneralSaveFramesPositions", True))
        Catch ex As Exception
            Return True
        Finally
            ViewKey.Close()
        End Try
    End Function

    ''' <summary>
    ''' Restores what SaveFormSize stored for the form (keyed by its Name) and returns the frame's
    ''' internal settings (splitters, column widths ...); a setting never stored is -1. When the
    ''' "Save frames positions" option is on the size is applied, and for a frame (IsDialog False)
    ''' also its location and maximized state; a dialog keeps the location its StartPosition gives.
    ''' </summary>
    Public Function GetFormSize(ByVal Form As Form, ByVal IsDialog As Boolean) As modCls.clsFrameInternalSettings
        Dim Settings As New modCls.clsFrameInternalSettings
        If Form Is Nothing OrElse Form.Name = "" Then Return Settings

        Dim FrameKey As RegistryKey = Registry.CurrentUser.OpenSubKey(FramesRegistryKey & Form.Name)
        If FrameKey Is Nothing Then Return Settings
        Try
            Settings.Position1 = CInt(FrameKey.GetValue("Position1", -1))
            Settings.Position2 = CInt(FrameKey.GetValue("Position2", -1))
            Settings.Position3 = CInt(FrameKey.GetValue("Position3", -1))
            Settings.Position4 = CInt(FrameKey.GetValue("Position4", -1))
            Settings.Position5 = CInt(FrameKey.GetValue("Position5", -1))
            Settings.Position6 = CInt(FrameKey.GetValue("Position6", -1))

            If IsSaveFramesPositions() Then
                Dim Width As Integer = CInt(FrameKey.GetValue("Width", 0))
                Dim Height As Integer = CInt(FrameKey.GetValue("Height", 0))
                Dim Left As Integer = CInt(FrameKey.GetValue("Left", 0))
                Dim Top As Integer = CInt(FrameKey.GetValue("Top", 0))
                Dim State As Integer = CInt(FrameKey.GetValue("WindowState", FormWindowState.Normal))

                If Width > 0 AndAlso Height > 0 Then
                    Form.Size = New Size(Width, Height)
                End If
                If Not IsDialog Then
                    If Width > 0 AndAlso Height > 0 AndAlso Not Form.IsMdiChild Then
                        ' Only a place still on one of the screens is taken back.
                        Dim SavedBounds As New Rectangle(Left, Top, Width, Height)
                        For Each OneScreen As Screen In Screen.AllScreens
                            If OneScreen.WorkingArea.IntersectsWith(SavedBounds) Then
                                Form.StartPosition = FormStartPosition.Manual
                                Form.Location = New Point(Left, Top)
                                Exit For
                            End If
                        Next
                    End If
                    If State = FormWindowState.Maximized Then Form.WindowState = FormWindowState.Maximized
                End If
            End If
        Catch ex As Exception
        Finally
            FrameKey.Close()
        End Try
        Return Settings
    End Function

    ''' <summary>
    ''' Stores the form's size, location and window state (when the "Save frames positions" option
    ''' is on) and the given internal settings, for GetFormSize to restore.
    ''' </summary>
    Public Sub SaveFormSize(ByVal Form As Form, Optional ByVal Settings As modCls.clsFrameInternalSettings = Nothing)
        If Form Is Nothing OrElse Form.Name = "" Then Return
        Try
            Dim FrameKey As RegistryKey = Registry.CurrentUser.CreateSubKey(FramesRegistryKey & Form.Name)
            If IsSaveFramesPositions() Then
                ' A maximized or minimized form is stored with its normal bounds.
                Dim Bounds As Rectangle = If(Form.WindowState = FormWindowState.Normal, Form.Bounds, Form.RestoreBounds)
                If Bounds.Width > 0 AndAlso Bounds.Height > 0 Then
                    FrameKey.SetValue("Left", Bounds.Left)
                    FrameKey.SetValue("Top", Bounds.Top)
                    FrameKey.SetValue("Width", Bounds.Width)
                    FrameKey.SetValue("Height", Bounds.Height)
                End If
                FrameKey.SetValue("WindowState", If(Form.WindowState = FormWindowState.Maximized, CInt(FormWindowState.Maximized), CInt(FormWindowState.Normal)))
            End If
            If Settings IsNot Nothing Then
                FrameKey.SetValue("Position1", Settings.Position1)
                FrameKey.SetValue("Position2", Settings.Position2)
                FrameKey.SetValue("Position3", Settings.Position3)
                FrameKey.SetValue("Position4", Settings.Position4)
                FrameKey.SetValue("Position5", Settings.Position5)
                FrameKey.SetValue("Position6", Settings.Position6)
            End If
            FrameKey.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Places a popup form with its top-left corner at the screen point X, Y, moved as little as
    ''' needed to stay whole on the working area of that screen.
    ''' </summary>
    Public Sub SetFormLocation(ByVal Form As Form, ByVal X As Integer, ByVal Y As Integer)
        Dim Area As Rectangle = Screen.FromPoint(New Point(X, Y)).WorkingArea
        Dim NewX As Integer = Math.Max(Area.Left, Math.Min(X, Area.Right - Form.Width))
        Dim NewY As Integer = Math.Max(Area.Top, Math.Min(Y, Area.Bottom - Form.Height))
        Form.StartPosition = FormStartPosition.Manual
        Form.Location = New Point(NewX, NewY)
    End Sub
#End Region

#Region "REGISTRY"
    ''' <summary>
    ''' Makes sure every HKEY_CURRENT_USER\Software\ZALVINIA subkey the program reads exists, so that
    ''' keys opened with OpenSubKey are found (their values then take their defaults).
    ''' </summary>
    Public Sub RegistryCheck()
        Dim SubKeys() As String = {"System", "View", "Updates", "ServerSQL", "ServerMySQL", "ServerFTP", "ExpiryRange",
                                   "Directories", "ConnectionStrings", "Synchronization", "Edition", "EventsNotification",
                                   "Orders", "MachineName", "CII", "WorkOrders", "Transfers", "RequisitionOrders",
                                   "Reminder", "LogReports", "Translations"}
        For Each SubKey As String In SubKeys
            Try
                Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\" & SubKey).Close()
            Catch ex As Exception
            End Try
        Next
    End Sub
#End Region

#Region "ENCODING"
    ' Stored secrets (passwords, connection strings) are written as a block of at least 128 bytes,
    ' shown as upper-case hex (so at least 256 characters): 2 bytes of length, the UTF-8 text, filler
    ' and a checksum byte, each byte mixed with the one written before it.
    Private Const CodeBlockSize As Integer = 128

    Private Function CodeMask(ByVal Index As Integer, ByVal Previous As Integer) As Integer
        Return (Previous + Index * 73 + 41) And &HFF
    End Function

    ''' <summary>
    ''' Encodes a text for storing; funUnCode gives it back.
    ''' </summary>
    Public Function funCode(ByVal Text As String) As String
        If Text Is Nothing Then Text = ""
        Dim Data() As Byte = System.Text.Encoding.UTF8.GetBytes(Text)
        If Data.Length > &HFFFF Then Throw New ArgumentException("Text too long to encode.")
        Dim BlockLength As Integer = ((Data.Length + 3 + CodeBlockSize - 1) \ CodeBlockSize) * CodeBlockSize
        Dim Plain(BlockLength - 1) As Byte
        Plain(0) = CByte(Data.Length >> 8)
        Plain(1) = CByte(Data.Length And &HFF)
        Array.Copy(Data, 0, Plain, 2, Data.Length)
        For i As Integer = 2 + Data.Length To BlockLength - 2
            Plain(i) = CByte((i * 151 + Data.Length) And &HFF)
        Next
        Dim Sum As Integer = 0
        For i As Integer = 0 To BlockLength - 2
            Sum = (Sum + Plain(i)) And &HFF
        Next
        Plain(BlockLength - 1) = CByte(Sum)

        Dim Result As New System.Text.StringBuilder(BlockLength * 2)
        Dim Previous As Integer = 0
        For i As Integer = 0 To BlockLength - 1
            Previous = Plain(i) Xor CodeMask(i, Previous)
            Result.Append(Previous.ToString("X2"))
        Next
        Return Result.ToString
    End Function

    ''' <summary>
    ''' Decodes a text written by funCode. A text that funCode did not write (a plain default, an
    ''' old plain value) is returned as it is; Nothing gives "".
    ''' </summary>
    Public Function funUnCode(ByVal Code As String) As String
        If Code Is Nothing Then Return ""
        If Code.Length < CodeBlockSize * 2 OrElse Code.Length Mod (CodeBlockSize * 2) <> 0 Then Return Code

        Dim BlockLength As Integer = Code.Length \ 2
        Dim Plain(BlockLength - 1) As Byte
        Dim Previous As Integer = 0
        For i As Integer = 0 To BlockLength - 1
            Dim Current As Integer
            If Not Integer.TryParse(Code.Substring(i * 2, 2), NumberStyles.HexNumber, CultureInfo.InvariantCulture, Current) Then Return Code
            Plain(i) = CByte(Current Xor CodeMask(i, Previous))
            Previous = Current
        Next

        Dim Sum As Integer = 0
        For i As Integer = 0 To BlockLength - 2
            Sum = (Sum + Plain(i)) And &HFF
        Next
        Dim Length As Integer = (CInt(Plain(0)) << 8) Or Plain(1)
        If Sum <> Plain(BlockLength - 1) OrElse Length > BlockLength - 3 Then Return Code
        Return System.Text.Encoding.UTF8.GetString(Plain, 2, Length)
    End Function
#End Region

#Region "CONNECTIONS"
    Private Function BuildMSSQLConnectionString(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, ByVal Database As String) As String
        If Database = "" Then
            Return "Server=" & ServerName & ";uid=" & Login & ";pwd=" & Password
        End If
        Return "Server=" & ServerName & ";uid=" & Login & ";pwd=" & Password & ";Database=" & Database
    End Function

    Private Function BuildMySQLConnectionString(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, ByVal TimeOut As String, ByVal Port As String, ByVal Database As String) As String
        Dim ConnectionString As String = "Server=" & ServerName & ";uid=" & Login & ";pwd=" & Password & ";charset=utf8"
        If TimeOut <> "" Then ConnectionString = ConnectionString & ";connectiontimeout=" & TimeOut
        If Port <> "" Then ConnectionString = ConnectionString & ";port=" & Port
        If Database <> "" Then ConnectionString = ConnectionString & ";database=" & Database
        Return ConnectionString
    End Function

    ''' <summary>
    ''' Builds the SQL Server connection string for the server, login and database ("" for the
    ''' server only). With TestNow a connection is opened first and "" is returned when it fails.
    ''' </summary>
    Public Function funTestInternalConnectionMSSQL(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, Optional ByVal Database As String = "", Optional ByVal TestNow As Boolean = False) As String
        Dim ConnectionString As String = BuildMSSQLConnectionString(ServerName, Login, Password, Database)
        If TestNow Then
            If funTestInternalConnectionMSSQLExCommunicate(ServerName, Login, Password, Database, True) <> "" Then Return ""
        End If
        Return ConnectionString
    End Function

    ''' <summary>
    ''' Opens a SQL Server connection as funTestInternalConnectionMSSQL does and returns the error
    ''' text, or "" when the connection succeeds (or TestNow is False).
    ''' </summary>
    Public Function funTestInternalConnectionMSSQLExCommunicate(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, Optional ByVal Database As String = "", Optional ByVal TestNow As Boolean = False) As String
        If Not TestNow Then Return ""
        Dim Conn As SqlConnection = Nothing
        Try
            Conn = New SqlConnection(BuildMSSQLConnectionString(ServerName, Login, Password, Database))
            Conn.Open()
            Return ""
        Catch ex As Exception
            Return ex.Message
        Finally
            If Conn IsNot Nothing Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds the MySQL connection string (timeout, port and database are added only when given).
    ''' With TestNow a connection is opened first and "" is returned when it fails.
    ''' </summary>
    Public Function funTestInternalConnectionMySQL(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, ByVal TimeOut As String, ByVal Port As String, Optional ByVal Database As String = "", Optional ByVal TestNow As Boolean = False) As String
        Dim ConnectionString As String = BuildMySQLConnectionString(ServerName, Login, Password, TimeOut, Port, Database)
        If TestNow Then
            If funTestInternalConnectionMySQLExCommunicate(ServerName, Login, Password, TimeOut, Port, Database, True) <> "" Then Return ""
        End If
        Return ConnectionString
    End Function

    ''' <summary>
    ''' Opens a MySQL connection as funTestInternalConnectionMySQL does and returns the error text,
    ''' or "" when the connection succeeds (or TestNow is False).
    ''' </summary>
    Public Function funTestInternalConnectionMySQLExCommunicate(ByVal ServerName As String, ByVal Login As String, ByVal Password As String, ByVal TimeOut As String, ByVal Port As String, Optional ByVal Database As String = "", Optional ByVal TestNow As Boolean = False) As String
        If Not TestNow Then Return ""
        Dim Conn As MySqlConnection = Nothing
        Try
            Conn = New MySqlConnection(BuildMySQLConnectionString(ServerName, Login, Password, TimeOut, Port, Database))
            Conn.Open()
            Return ""
        Catch ex As Exception
            Return ex.Message
        Finally
            If Conn IsNot Nothing Then Conn.Close()
        End Try
    End Function
#End Region

#Region "STRINGS AND NUMBERS"
    ''' <summary>
    ''' Drops the first OmitLeftCharsNumber characters: ("ABCDEF", 2) gives "CDEF". A string of
    ''' exactly that length gives "", a shorter one "Err".
    ''' </summary>
    Public Function LeftTrimString(ByVal StringToTrim As String, ByVal OmitLeftCharsNumber As Integer) As String
        If StringToTrim.Length > OmitLeftCharsNumber Then
            Return StringToTrim.Substring(OmitLeftCharsNumber)
        ElseIf StringToTrim.Length = OmitLeftCharsNumber Then
            Return ""
        End If
        Return "Err"
    End Function

    ''' <summary>
    ''' The last Length characters of the text (all of it when shorter).
    ''' </summary>
    Public Function funRight(ByVal Text As String, ByVal Length As Integer) As String
        If Text Is Nothing Then Return ""
        If Text.Length <= Length Then Return Text
        Return Text.Substring(Text.Length - Length)
    End Function

    ''' <summary>
    ''' True when the character (or text) Character occurs in Text.
    ''' </summary>
    Public Function IsCharInString(ByVal Character As String, ByVal Text As String) As Boolean
        If Text Is Nothing OrElse Character Is Nothing OrElse Character = "" Then Return False
        Return Text.Contains(Character)
    End Function

    ''' <summary>
    ''' Left-pads a number with zeros up to Lenght: ("7", 3) gives "007". A number written with
    ''' leading zeros keeps them, and a longer text is never shortened.
    ''' </summary>
    Public Function NumExtender(ByVal strNumber As String, ByVal Lenght As Integer) As String
        Dim Nu As Integer
        If Integer.TryParse(strNumber, Nu) AndAlso Nu.ToString.Length = strNumber.Length Then
            Return Nu.ToString.PadLeft(Lenght, "0"c)
        End If
        Return strNumber.PadLeft(Lenght, "0"c)
    End Function

    ''' <summary>
    ''' Right-pads with zeros up to Lenght: ("7", 3) gives "700". A longer text is never shortened.
    ''' </summary>
    Public Function NumCompleter(ByVal strNumber As String, ByVal Lenght As Integer) As String
        Dim Nu As Integer
        If Integer.TryParse(strNumber, Nu) AndAlso Nu.ToString.Length = strNumber.Length Then
            Return Nu.ToString.PadRight(Lenght, "0"c)
        End If
        Return strNumber.PadRight(Lenght, "0"c)
    End Function

    ''' <summary>
    ''' Reads a number written with either "." or "," as decimal separator ("2.0", "10,5"); text
    ''' that is not a number gives 0.
    ''' </summary>
    Public Function StrToSng(ByVal Text As String) As Single
        Dim Result As Single
        If Text Is Nothing Then Return 0
        If Single.TryParse(Text.Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, Result) Then Return Result
        Return 0
    End Function

    ''' <summary>
    ''' Reads a whole number ("7", "7.0"); text that is not a number gives 0.
    ''' </summary>
    Public Function StrToInt(ByVal Text As String) As Integer
        Dim Result As Integer
        If Text Is Nothing Then Return 0
        If Integer.TryParse(Text.Trim, NumberStyles.Integer, CultureInfo.InvariantCulture, Result) Then Return Result
        Return CInt(Math.Round(StrToSng(Text)))
    End Function

    ''' <summary>
    ''' Rounds to Digits decimals; a negative Digits rounds to a multiple of -Digits (-10: tens).
    ''' </summary>
    Public Function SetRound(ByVal Value As Double, ByVal Digits As Integer) As Double
        If Digits >= 0 Then Return Math.Round(Value, Digits, MidpointRounding.AwayFromZero)
        Return Math.Round(Value / -Digits, MidpointRounding.AwayFromZero) * -Digits
    End Function

    ''' <summary>
    ''' True when Value lies within Percent per cent of Standard, either side.
    ''' </summary>
    Public Function IsInRange(ByVal Value As Double, ByVal Standard As Double, ByVal Percent As Double) As Boolean
        Return Math.Abs(Value - Standard) <= Math.Abs(Standard) * Percent / 100
    End Function

    ''' <summary>
    ''' Splits Text at each Delimiter into an ArrayList of strings: "A#B#" gives A, B (the empty
    ''' piece after a closing delimiter is dropped); "" gives an empty list.
    ''' </summary>
    Public Function ParseStringToArray(ByVal Text As String, ByVal Delimiter As String) As ArrayList
        Dim Result As New ArrayList
        If Text Is Nothing OrElse Text = "" Then Return Result
        Dim Pieces() As String = Text.Split(New String() {Delimiter}, StringSplitOptions.None)
        Dim Count As Integer = Pieces.Length
        If Pieces(Count - 1) = "" Then Count -= 1
        For i As Integer = 0 To Count - 1
            Result.Add(Pieces(i))
        Next
        Return Result
    End Function

    ''' <summary>
    ''' A typed value as a "Key#Value#" remote command carries it: each '%' as "%25" and each '#'
    ''' as "%23", so that a '#' in a password or path does not end the value. Text with neither
    ''' goes as it is. ParseCommandToArray reads it back.
    ''' </summary>
    Public Function ToCommandValue(ByVal Value As String) As String
        Return Value.Replace("%", "%25").Replace("#", "%23")
    End Function

    ''' <summary>
    ''' Splits a "Key#Value#" remote command as ParseStringToArray does at "#", and gives each piece
    ''' back the '#' and '%' that ToCommandValue wrote as "%23" and "%25".
    ''' </summary>
    Public Function ParseCommandToArray(ByVal Text As String) As ArrayList
        Dim Result As ArrayList = ParseStringToArray(Text, "#")
        For i As Integer = 0 To Result.Count - 1
            Result(i) = Result(i).ToString.Replace("%23", "#").Replace("%25", "%")
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Splits the indexes 0 to ItemsCount - 1 into chunks of at most RangeSize items, as an
    ''' ArrayList of structParseRangeDataRow in ascending order (both bounds inclusive).
    ''' </summary>
    Public Function ParseRangeToArray(ByVal ItemsCount As Integer, ByVal RangeSize As Integer) As ArrayList
        Dim Result As New ArrayList
        If RangeSize < 1 Then RangeSize = 1
        Dim From As Integer = 0
        While From < ItemsCount
            Dim Row As New structParseRangeDataRow
            Row.RangeFrom = From
            Row.RangeTo = Math.Min(From + RangeSize, ItemsCount) - 1
            Result.Add(Row)
            From += RangeSize
        End While
        Return Result
    End Function
#End Region

#Region "DATES AND HOURS"
    ''' <summary>
    ''' True for an hour written "HH:mm", from "00:00" to "23:59", or "24:00".
    ''' </summary>
    Public Function IsHourFormat(ByVal Hour As String) As Boolean
        If Hour Is Nothing OrElse Hour.Length <> 5 OrElse Hour.Chars(2) <> ":"c Then Return False
        Dim H, M As Integer
        If Not Integer.TryParse(Hour.Substring(0, 2), NumberStyles.None, CultureInfo.InvariantCulture, H) Then Return False
        If Not Integer.TryParse(Hour.Substring(3, 2), NumberStyles.None, CultureInfo.InvariantCulture, M) Then Return False
        Return (H < 24 AndAlso M < 60) OrElse (H = 24 AndAlso M = 0)
    End Function

    ''' <summary>
    ''' A time of day "HH:mm" or "HH:mm:ss" as a span from midnight ("24:00" is one day).
    ''' </summary>
    Private Function HourToTimeSpan(ByVal Hour As String) As TimeSpan
        If Hour Is Nothing Then Return TimeSpan.Zero
        Dim Parts() As String = Hour.Trim.Split(":"c)
        Dim Values(2) As Integer
        For i As Integer = 0 To Math.Min(Parts.Length, 3) - 1
            Integer.TryParse(Parts(i).Trim, Values(i))
        Next
        Return New TimeSpan(Values(0), Values(1), Values(2))
    End Function

    ''' <summary>
    ''' An hour "HH:mm" as hours: "08:30" gives 8.5.
    ''' </summary>
    Public Function HourToSingle(ByVal Hour As String) As Single
        Return CSng(HourToTimeSpan(Hour).TotalHours)
    End Function

    ''' <summary>
    ''' Hours from HourBegin to HourEnd ("HH:mm"); an end before the begin runs past midnight:
    ''' ("22:00", "02:00") gives 4.
    ''' </summary>
    Public Function HoursToSingle(ByVal HourBegin As String, ByVal HourEnd As String) As Single
        Dim Span As TimeSpan = HourToTimeSpan(HourEnd) - HourToTimeSpan(HourBegin)
        If Span < TimeSpan.Zero Then Span = Span.Add(TimeSpan.FromDays(1))
        Return CSng(Span.TotalHours)
    End Function

    ''' <summary>
    ''' Time from TimeBegin to TimeEnd ("HH:mm" or "HH:mm:ss") in whole units of Interval (second,
    ''' minute or hour); an end before the begin runs past midnight.
    ''' </summary>
    Public Function GetTimeDiff(ByVal TimeBegin As String, ByVal TimeEnd As String, ByVal Interval As DateInterval) As Long
        Dim Span As TimeSpan = HourToTimeSpan(TimeEnd) - HourToTimeSpan(TimeBegin)
        If Span < TimeSpan.Zero Then Span = Span.Add(TimeSpan.FromDays(1))
        Select Case Interval
            Case DateInterval.Hour
                Return CLng(Math.Floor(Span.TotalHours))
            Case DateInterval.Minute
                Return CLng(Math.Floor(Span.TotalMinutes))
            Case Else
                Return CLng(Math.Floor(Span.TotalSeconds))
        End Select
    End Function

    ''' <summary>
    ''' The date at the hour "HH:mm" (or "HH:mm:ss"), taken back to UTC by the time zone in hours:
    ''' (2023-03-01, "14:30", 2) gives 2023-03-01 12:30. Any other hour text gives the date alone.
    ''' </summary>
    Public Function GetDateTime(ByVal nDate As Date, ByVal nTime As String, Optional ByVal nTimeZone As Integer = 0) As Date
        If nTime Is Nothing Then Return nDate.Date
        Dim Text As String = nTime.Trim
        If Not ((Text.Length = 5 AndAlso IsHourFormat(Text)) OrElse (Text.Length = 8 AndAlso IsHourFormat(Text.Substring(0, 5)))) Then Return nDate.Date
        Return nDate.Date.Add(HourToTimeSpan(Text)).AddHours(-nTimeZone)
    End Function

    ''' <summary>
    ''' Reads a date written "yyyy-MM-dd" (optionally with a time), "dd.MM.yyyy", "dd/MM/yyyy" or
    ''' as the current culture writes it. Text that is not a date gives Date.MinValue.
    ''' </summary>
    Public Function StringToDate(ByVal Text As String) As Date
        Dim Result As Date
        If Text Is Nothing Then Return Date.MinValue
        Dim Formats() As String = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss", "dd.MM.yyyy", "dd/MM/yyyy", "dd-MM-yyyy", "yyyy/MM/dd"}
        If Date.TryParseExact(Text.Trim, Formats, CultureInfo.InvariantCulture, DateTimeStyles.None, Result) Then Return Result
        If Date.TryParse(Text.Trim, CultureInfo.CurrentCulture, DateTimeStyles.None, Result) Then Return Result
        If Date.TryParse(Text.Trim, CultureInfo.InvariantCulture, DateTimeStyles.None, Result) Then Return Result
        Return Date.MinValue
    End Function

    ''' <summary>
    ''' The moment halfway between two dates.
    ''' </summary>
    Public Function GetMidDate(ByVal DateFrom As Date, ByVal DateTo As Date) As Date
        Return DateFrom.AddTicks((DateTo - DateFrom).Ticks \ 2)
    End Function

    ''' <summary>
    ''' True when DateToCheck lies from DateFrom to DateTo, both included.
    ''' </summary>
    Public Function GetIsDateBetweenDates(ByVal DateToCheck As Date, ByVal DateFrom As Date, ByVal DateTo As Date) As Boolean
        Return DateToCheck >= DateFrom AndAlso DateToCheck <= DateTo
    End Function
#End Region

End Module
