' Maps one row of the Events table to an object and back. The constructors and LoadByItemStamp
' fill the properties from a row found by ItemStamp or EventItemStamp, and fall back to a fresh
' GUID and blank fields when no row is found. UpdateNew, UpdateEdit and UpdateDelete write the
' current property values back; each first runs a SELECT to check for a matching row and returns
' its own negative code when that check fails. The connection string is shared state: it comes
' from the registry, a caller, a vessel or frmZALVINIA.ZALVINIA, and every write method needs it
' to be non-empty. Read tracking goes through ReadedBy: IsReaded searches it for the user's full
' name, and MarkAsReaded appends a signature and saves it through UpdateEdit.
Imports System.Data.SqlClient

Public Class clsInfoPanelEvent
    Implements IDisposable

    'Database fields
    Public Property ItemStamp As String
    ''' <summary>
    ''' Loaded rows with a null TimeStamp get Date.Today, which is midnight. Blank objects from the
    ''' loading constructors get Date.Now instead, while the parameterless constructor uses
    ''' Date.Today.
    ''' </summary>
    Public Property TimeStamp As Date
    Public Property EventName As String
    ''' <summary>
    ''' Exists only in memory: every load sets it to "", and neither the INSERT nor the UPDATE
    ''' statement has a column for it, so any value set here is lost when the row is read again.
    ''' </summary>
    Public Property EventTitle As String
    Public Property EventDescription As String
    ''' <summary>
    ''' Lookup key for the vessel-based constructor and for LoadByItemStamp, which both query Events
    ''' by this column rather than by ItemStamp.
    ''' </summary>
    Public Property EventItemStamp As String
    Public Property VesselName As String
    Public Property VesselIMONo As String
    Public Property UsersInterested As String
    ''' <summary>
    ''' Text of "+"-separated entries as MarkAsReaded builds it, for example "+AB+CD". IsReaded
    ''' searches it as plain text, while MarkAsReaded splits it on "+".
    ''' </summary>
    Public Property ReadedBy As String

    'Control fields
    Public Property IsReadedByMe As Boolean

    'Connection String
    Public Property ConnectionString As String

    ''' <summary>
    ''' Calls RegistryCheck before opening the key. The CS_VESSELSDB value goes through funUnCode
    ''' before it becomes the connection string, and a missing value is read as "" first.
    ''' </summary>
    Private Sub RegistryLoad()
        RegistryCheck()
        Dim RegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        _ConnectionString = funUnCode(CStr(RegKey.GetValue("CS_VESSELSDB", "")))
        ' OpenSubKey without a writable flag opens the key read-only; Close releases the handle
        ' once the value has been copied out.
        RegKey.Close()
    End Sub

    ''' <summary>
    ''' The only constructor that reads the registry. It gives a blank object with a new GUID as its
    ''' ItemStamp, ready for UpdateNew.
    ''' </summary>
    Public Sub New()
        RegistryLoad()
        ' A new GUID string gives each new object its own ItemStamp, which is the key that
        ' UpdateEdit and UpdateDelete search on.
        _ItemStamp = Guid.NewGuid.ToString
        _TimeStamp = Date.Today
        _EventName = ""
        _EventTitle = ""
        _EventDescription = ""
        _EventItemStamp = ""
        _VesselName = ""
        _VesselIMONo = ""
        _UsersInterested = ""
        _ReadedBy = ""
        _IsReadedByMe = False
    End Sub

    ''' <summary>
    ''' Loads the row whose ItemStamp matches, using the caller's connection string. Every path ends
    ''' with a filled or blank object; errors show a message box instead of throwing.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselsConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            ' The connection string is stored before the lookup, so the object can still save even
            ' when the row is missing and the fields are reset below.
            _ConnectionString = VesselsConnectionString
            If ConnectionString <> "" Then
                Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
                Dim commandstring As String = "SELECT * FROM Events WHERE ItemStamp=@ItemStamp"
                Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
                ' The key is passed as a parameter, not spliced into the SQL text, so quotes in
                ' ItemStamp cannot change the query.
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connexion.Open()
                    Dim oReader As SqlDataReader = command.ExecuteReader()
                    ' Only the first row is used. ItemStamp is not read back from the row because
                    ' it equals the search key.
                    If oReader.Read = True Then
                        'ItemStamp
                        'TimeStamp
                        If oReader.Item("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Today
                        Else
                            _TimeStamp = CDate(oReader.Item("TimeStamp"))
                        End If
                        'EventName
                        If oReader.Item("EventName") Is DBNull.Value Then
                            _EventName = ""
                        Else
                            _EventName = oReader.Item("EventName").ToString
                        End If
                        'EventTitle
                        _EventTitle = ""
                        'EventDescription
                        If oReader.Item("EventDescription") Is DBNull.Value Then
                            _EventDescription = ""
                        Else
                            _EventDescription = oReader.Item("EventDescription").ToString
                        End If
                        'EventItemStamp
                        If oReader.Item("EventItemStamp") Is DBNull.Value Then
                            _EventItemStamp = ""
                        Else
                            _EventItemStamp = oReader.Item("EventItemStamp").ToString
                        End If
                        'VesselName
                        If oReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = oReader.Item("VesselName").ToString
                        End If
                        'VesselIMONo
                        If oReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = oReader.Item("VesselIMONo").ToString
                        End If
                        'UsersInterested
                        If oReader.Item("UsersInterested") Is DBNull.Value Then
                            _UsersInterested = ""
                        Else
                            _UsersInterested = oReader.Item("UsersInterested").ToString
                        End If
                        'ReadedBy
                        If oReader.Item("ReadedBy") Is DBNull.Value Then
                            _ReadedBy = ""
                        Else
                            _ReadedBy = oReader.Item("ReadedBy").ToString
                        End If
                        'IsReadedByMe
                        If IsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName) = True Then
                            _IsReadedByMe = True
                        Else
                            _IsReadedByMe = False
                        End If
                    Else
                        ' No row was found, so the requested ItemStamp is replaced by a new GUID.
                        ' A later UpdateEdit therefore returns -2 until UpdateNew has inserted the
                        ' row under the new key.
                        _ItemStamp = Guid.NewGuid.ToString
                        _TimeStamp = Date.Now
                        _EventName = ""
                        _EventTitle = ""
                        _EventDescription = ""
                        _EventItemStamp = ""
                        _VesselName = ""
                        _VesselIMONo = ""
                        _UsersInterested = ""
                        _ReadedBy = ""
                        _IsReadedByMe = False
                    End If
                    ' The reader is closed before the connection; the connection is opened and
                    ' closed inside this call and is not kept by the object.
                    oReader.Close()
                    connexion.Close()
                Catch myerror As Exception
                    ' The failure is reported in a message box titled clsInfoPanelEvent_New, and
                    ' the constructor returns normally. Fields assigned before the failing step
                    ' keep their values.
                    connexion.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' With an empty connection string no query runs. ConnectionString stays "", so
                ' every Update method on this object returns -4.
                _ItemStamp = Guid.NewGuid.ToString
                _TimeStamp = Date.Now
                _EventName = ""
                _EventTitle = ""
                _EventDescription = ""
                _EventItemStamp = ""
                _VesselName = ""
                _VesselIMONo = ""
                _UsersInterested = ""
                _ReadedBy = ""
                _IsReadedByMe = False
            End If
        Else
            ' ConnectionString is never assigned on this path, so it stays Nothing. In VB, Nothing
            ' <> "" is False, so the Update methods treat it as empty and return -4.
            _ItemStamp = Guid.NewGuid.ToString
            _TimeStamp = Date.Now
            _EventName = ""
            _EventTitle = ""
            _EventDescription = ""
            _EventItemStamp = ""
            _VesselName = ""
            _VesselIMONo = ""
            _UsersInterested = ""
            _ReadedBy = ""
            _IsReadedByMe = False
        End If
    End Sub

    ''' <summary>
    ''' Loads by EventItemStamp and takes the connection string from the vessel. The row's own
    ''' ItemStamp becomes the key for later UpdateEdit or UpdateDelete calls.
    ''' </summary>
    Public Sub New(EventItemStamp As String, ByRef Vessel As clsVessel, Optional IsFromExport As Boolean = False)
        If EventItemStamp <> "" Then
            _EventItemStamp = EventItemStamp
            _ConnectionString = Vessel.VesselsConnectionString
            If ConnectionString <> "" Then
                Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
                ' Several rows may share an EventItemStamp. The query has no ORDER BY, so the row
                ' that is read first is not fixed.
                Dim commandstring As String = "SELECT * FROM Events WHERE EventItemStamp=@EventItemStamp"
                Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
                command.Parameters.AddWithValue("@EventItemStamp", _EventItemStamp)
                Try
                    connexion.Open()
                    Dim oReader As SqlDataReader = command.ExecuteReader()
                    If oReader.Read = True Then
                        'ItemStamp
                        If oReader.Item("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = oReader.Item("ItemStamp").ToString
                        End If
                        'TimeStamp
                        If oReader.Item("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Today
                        Else
                            _TimeStamp = CDate(oReader.Item("TimeStamp"))
                        End If
                        'EventName
                        If oReader.Item("EventName") Is DBNull.Value Then
                            _EventName = ""
                        Else
                            _EventName = oReader.Item("EventName").ToString
                        End If
                        'EventTitle
                        _EventTitle = ""
                        'EventDescription
                        If oReader.Item("EventDescription") Is DBNull.Value Then
                            _EventDescription = ""
                        Else
                            _EventDescription = oReader.Item("EventDescription").ToString
                        End If
                        'VesselName
                        If oReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = oReader.Item("VesselName").ToString
                        End If
                        'VesselIMONo
                        If oReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = oReader.Item("VesselIMONo").ToString
                        End If
                        'UsersInterested
                        If oReader.Item("UsersInterested") Is DBNull.Value Then
                            _UsersInterested = ""
                        Else
                            _UsersInterested = oReader.Item("UsersInterested").ToString
                        End If
                        'ReadedBy
                        If oReader.Item("ReadedBy") Is DBNull.Value Then
                            _ReadedBy = ""
                        Else
                            _ReadedBy = oReader.Item("ReadedBy").ToString
                        End If
                        'IsReadedByMe
                        If IsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName) = True Then
                            _IsReadedByMe = True
                        Else
                            _IsReadedByMe = False
                        End If
                    Else
                        ' When no row matches, EventItemStamp is cleared along with the other
                        ' fields and a new GUID is made, so the lookup key the caller passed is
                        ' not kept.
                        _ItemStamp = Guid.NewGuid.ToString
                        _TimeStamp = Date.Now
                        _EventName = ""
                        _EventTitle = ""
                        _EventDescription = ""
                        _EventItemStamp = ""
                        _VesselName = ""
                        _VesselIMONo = ""
                        _UsersInterested = ""
                        _ReadedBy = ""
                        _IsReadedByMe = False
                    End If
                    oReader.Close()
                    connexion.Close()
                Catch myerror As Exception
                    connexion.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' IsReadedByMe is not assigned on this path; a newly built object already holds False.
            _ItemStamp = Guid.NewGuid.ToString
            _TimeStamp = Date.Now
            _EventName = ""
            _EventTitle = ""
            _EventDescription = ""
            _EventItemStamp = ""
            _VesselName = ""
            _VesselIMONo = ""
            _UsersInterested = ""
            _ReadedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup by ItemStamp as the two-string constructor, except that IsReadedByMe is never
    ''' computed. It stays False, and frmZALVINIA.ZALVINIA.User is not read.
    ''' </summary>
    Public Sub New(IsForZALVINIA As Boolean, ItemStamp As String, VesselsConnectionString As String)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselsConnectionString
            If ConnectionString <> "" Then
                Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
                Dim commandstring As String = "SELECT * FROM Events WHERE ItemStamp=@ItemStamp"
                Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
                command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    connexion.Open()
                    Dim oReader As SqlDataReader = command.ExecuteReader()
                    ' The ReadedBy text is loaded, but no IsReaded check follows it in this
                    ' constructor.
                    If oReader.Read = True Then
                        'ItemStamp
                        'TimeStamp
                        If oReader.Item("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Today
                        Else
                            _TimeStamp = CDate(oReader.Item("TimeStamp"))
                        End If
                        'EventName
                        If oReader.Item("EventName") Is DBNull.Value Then
                            _EventName = ""
                        Else
                            _EventName = oReader.Item("EventName").ToString
                        End If
                        'EventTitle
                        _EventTitle = ""
                        'EventDescription
                        If oReader.Item("EventDescription") Is DBNull.Value Then
                            _EventDescription = ""
                        Else
                            _EventDescription = oReader.Item("EventDescription").ToString
                        End If
                        'EventItemStamp
                        If oReader.Item("EventItemStamp") Is DBNull.Value Then
                            _EventItemStamp = ""
                        Else
                            _EventItemStamp = oReader.Item("EventItemStamp").ToString
                        End If
                        'VesselName
                        If oReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = oReader.Item("VesselName").ToString
                        End If
                        'VesselIMONo
                        If oReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = oReader.Item("VesselIMONo").ToString
                        End If
                        'UsersInterested
                        If oReader.Item("UsersInterested") Is DBNull.Value Then
                            _UsersInterested = ""
                        Else
                            _UsersInterested = oReader.Item("UsersInterested").ToString
                        End If
                        'ReadedBy
                        If oReader.Item("ReadedBy") Is DBNull.Value Then
                            _ReadedBy = ""
                        Else
                            _ReadedBy = oReader.Item("ReadedBy").ToString
                        End If
                    Else
                        _ItemStamp = Guid.NewGuid.ToString
                        _TimeStamp = Date.Now
                        _EventName = ""
                        _EventTitle = ""
                        _EventDescription = ""
                        _EventItemStamp = ""
                        _VesselName = ""
                        _VesselIMONo = ""
                        _UsersInterested = ""
                        _ReadedBy = ""
                        _IsReadedByMe = False
                    End If
                    oReader.Close()
                    connexion.Close()
                Catch myerror As Exception
                    connexion.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            _ItemStamp = Guid.NewGuid.ToString
            _TimeStamp = Date.Now
            _EventName = ""
            _EventTitle = ""
            _EventDescription = ""
            _EventItemStamp = ""
            _VesselName = ""
            _VesselIMONo = ""
            _UsersInterested = ""
            _ReadedBy = ""
            _IsReadedByMe = False
        End If
    End Sub

    ''' <summary>
    ''' Looks up by EventItemStamp and always takes the connection string from frmZALVINIA.ZALVINIA,
    ''' replacing any that was set before.
    ''' </summary>
    Public Sub LoadByItemStamp(EventItemStamp As String)
        ' An empty EventItemStamp skips the query and resets the fields below, but keeps the
        ' connection string that was set before.
        If EventItemStamp <> "" Then
            _EventItemStamp = EventItemStamp
            _ConnectionString = frmZALVINIA.ZALVINIA.VesselsConnectionString
            If ConnectionString <> "" Then
                Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
                Dim commandstring As String = "SELECT * FROM Events WHERE EventItemStamp=@EventItemStamp"
                Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
                command.Parameters.AddWithValue("@EventItemStamp", _EventItemStamp)
                Try
                    connexion.Open()
                    Dim oReader As SqlDataReader = command.ExecuteReader()
                    ' This has no Else branch. When no row matches, every field except
                    ' EventItemStamp and ConnectionString keeps its earlier value, including
                    ' IsReadedByMe.
                    If oReader.Read = True Then
                        'ItemStamp
                        If oReader.Item("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = oReader.Item("ItemStamp").ToString
                        End If
                        'TimeStamp
                        If oReader.Item("TimeStamp") Is DBNull.Value Then
                            _TimeStamp = Date.Today
                        Else
                            _TimeStamp = CDate(oReader.Item("TimeStamp"))
                        End If
                        'EventName
                        If oReader.Item("EventName") Is DBNull.Value Then
                            _EventName = ""
                        Else
                            _EventName = oReader.Item("EventName").ToString
                        End If
                        'EventTitle
                        _EventTitle = ""
                        'EventDescription
                        If oReader.Item("EventDescription") Is DBNull.Value Then
                            _EventDescription = ""
                        Else
                            _EventDescription = oReader.Item("EventDescription").ToString
                        End If
                        'VesselName
                        If oReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = oReader.Item("VesselName").ToString
                        End If
                        'VesselIMONo
                        If oReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = oReader.Item("VesselIMONo").ToString
                        End If
                        'UsersInterested
                        If oReader.Item("UsersInterested") Is DBNull.Value Then
                            _UsersInterested = ""
                        Else
                            _UsersInterested = oReader.Item("UsersInterested").ToString
                        End If
                        'ReadedBy
                        If oReader.Item("ReadedBy") Is DBNull.Value Then
                            _ReadedBy = ""
                        Else
                            _ReadedBy = oReader.Item("ReadedBy").ToString
                        End If
                        'IsReadedByMe
                        If IsReaded(frmZALVINIA.ZALVINIA.User.FirstName, frmZALVINIA.ZALVINIA.User.LastName) = True Then
                            _IsReadedByMe = True
                        Else
                            _IsReadedByMe = False
                        End If
                    End If
                    oReader.Close()
                    connexion.Close()
                Catch myerror As Exception
                    connexion.Close()
                    ' The title clsInfoPanelEvent_LoadByItemStamp tells this failure apart from
                    ' the constructors' message boxes, which are all titled clsInfoPanelEvent_New.
                    DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' The reset leaves ConnectionString and IsReadedByMe as they were, unlike the
            ' constructors' resets.
            _ItemStamp = Guid.NewGuid.ToString
            _TimeStamp = Date.Now
            _EventName = ""
            _EventTitle = ""
            _EventDescription = ""
            _EventItemStamp = ""
            _VesselName = ""
            _VesselIMONo = ""
            _UsersInterested = ""
            _ReadedBy = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new row. It returns the affected row count on success, -1
    ''' when the EventDescription is already present, -4 without a connection string, and 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
            ' Duplicates are judged by EventDescription, not by ItemStamp. For example, with a row
            ' already holding description "X", a new object with description "X" gets -1 even
            ' though its GUID is new.
            Dim commandstring As String = "SELECT * FROM Events WHERE EventDescription=@EventDescription"
            Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
            command.Parameters.AddWithValue("@EventDescription", _EventDescription)
            Try
                connexion.Open()
                Dim oReader As SqlDataReader = command.ExecuteReader()
                If oReader.Read = False Then
                    ' The reader must be closed before command1 runs on the same connection;
                    ' SqlConnection allows only one open reader unless multiple active result sets
                    ' are enabled.
                    oReader.Close()
                    ' VALUES is positional, so the Events table must have exactly these nine
                    ' columns in this order: ItemStamp, TimeStamp, EventName, EventDescription,
                    ' EventItemStamp, VesselName, VesselIMONo, UsersInterested, ReadedBy.
                    commandstring = "INSERT INTO Events VALUES (@ItemStamp, @TimeStamp, @EventName, @EventDescription, @EventItemStamp, @VesselName, @VesselIMONo, @UsersInterested, @ReadedBy)"
                    Dim command1 As SqlCommand = New SqlCommand(commandstring, connexion)
                    command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    command1.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    command1.Parameters.AddWithValue("@EventName", _EventName)
                    command1.Parameters.AddWithValue("@EventDescription", _EventDescription)
                    command1.Parameters.AddWithValue("@EventItemStamp", _EventItemStamp)
                    command1.Parameters.AddWithValue("@VesselName", _VesselName)
                    command1.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)
                    command1.Parameters.AddWithValue("@UsersInterested", _UsersInterested)
                    command1.Parameters.AddWithValue("@ReadedBy", _ReadedBy)
                    ' ExecuteNonQuery returns the number of rows affected, which callers read as
                    ' success when it is above zero.
                    Dim res As Integer = command1.ExecuteNonQuery()
                    connexion.Close()
                    Return res
                Else
                    oReader.Close()
                    connexion.Close()
                    ' -1 means the insert was skipped because a row with this EventDescription
                    ' already exists.
                    Return -1
                End If
            Catch myerror As Exception
                ' After the message box, execution reaches End Function with no Return, so the
                ' function returns 0, the default Integer.
                connexion.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4 means no connection string. Every write method in this class shares this code.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the row whose ItemStamp matches with all the current fields. It returns the
    ''' affected row count, -2 when no such row exists, -4 without a connection string, and 0 after
    ''' an exception.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
            Dim commandstring As String = "SELECT * FROM Events WHERE ItemStamp=@ItemStamp"
            Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connexion.Open()
                Dim oReader As SqlDataReader = command.ExecuteReader()
                If oReader.Read = True Then
                    oReader.Close()
                    ' SET writes ItemStamp from the same parameter the WHERE clause uses, so the
                    ' key cannot change. Every other column, ReadedBy included, is replaced with
                    ' this object's values.
                    commandstring = "UPDATE Events SET ItemStamp=@ItemStamp, TimeStamp=@TimeStamp, EventName=@EventName, EventDescription=@EventDescription, EventItemStamp=@EventItemStamp, VesselName=@VesselName, VesselIMONo=@VesselIMONo, UsersInterested=@UsersInterested, ReadedBy=@ReadedBy WHERE ItemStamp=@ItemStamp"
                    Dim command1 As SqlCommand = New SqlCommand(commandstring, connexion)
                    command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    command1.Parameters.AddWithValue("@TimeStamp", _TimeStamp)
                    command1.Parameters.AddWithValue("@EventName", _EventName)
                    command1.Parameters.AddWithValue("@EventDescription", _EventDescription)
                    command1.Parameters.AddWithValue("@EventItemStamp", _EventItemStamp)
                    command1.Parameters.AddWithValue("@VesselName", _VesselName)
                    command1.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)
                    command1.Parameters.AddWithValue("@UsersInterested", _UsersInterested)
                    command1.Parameters.AddWithValue("@ReadedBy", _ReadedBy)
                    Dim res As Integer = command1.ExecuteNonQuery()
                    connexion.Close()
                    Return res
                Else
                    oReader.Close()
                    connexion.Close()
                    ' -2 means no row has this ItemStamp. For example, a blank object with a new
                    ' GUID must go through UpdateNew before UpdateEdit can succeed.
                    Return -2
                End If
            Catch myerror As Exception
                connexion.Close()
                ' As in UpdateNew, control falls through after the message box and the function
                ' returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Deletes the row whose ItemStamp matches. It returns the affected row count, -3 when no row
    ''' matches, -4 without a connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete() As Integer
        If ConnectionString <> "" Then
            Dim connexion As SqlConnection = New SqlConnection(ConnectionString)
            Dim commandstring As String = "SELECT * FROM Events WHERE ItemStamp=@ItemStamp"
            Dim command As SqlCommand = New SqlCommand(commandstring, connexion)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connexion.Open()
                Dim oReader As SqlDataReader = command.ExecuteReader()
                If oReader.Read = True Then
                    oReader.Close()
                    ' T-SQL accepts DELETE without FROM. The object's fields are left unchanged,
                    ' so a later UpdateNew could insert the same values again.
                    commandstring = "DELETE Events WHERE ItemStamp=@ItemStamp"
                    Dim command1 As SqlCommand = New SqlCommand(commandstring, connexion)
                    command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Dim res As Integer = command1.ExecuteNonQuery()
                    connexion.Close()
                    Return res
                Else
                    oReader.Close()
                    connexion.Close()
                    ' -3 means there was nothing to delete. Each write method has its own
                    ' not-found code (-1, -2, -3), so callers can tell which check failed.
                    Return -3
                End If
            Catch myerror As Exception
                connexion.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(myerror.Message.ToString, "clsInfoPanelEvent_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Returns False for an empty ReadedBy. Otherwise it returns True when the text contains the
    ''' full name, compared as a substring and not per "+" entry.
    ''' </summary>
    Private Function IsReaded(UserFirstName As String, UserLastName As String) As Boolean
        Dim res As Boolean = True
        If _ReadedBy = "" Then
            res = False
        Else
            ' InStr is 1-based and returns 0 when the text is absent. For example, with ReadedBy
            ' "+JS+Ann Lee", the search for "Ann Lee" returns 5, so the result is True.
            If InStr(_ReadedBy, UserFirstName & " " & UserLastName) = 0 Then
                Return False
            Else
                Return True
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Records the user as a reader in the database and sets IsReadedByMe once the save succeeds or
    ''' the user is already recorded.
    ''' </summary>
    Public Sub MarkAsReaded(UserFirstName As String, UserLastName As String, UserSignature As String)
        ' Nothing is appended or saved when IsReaded already returns True for this first and last
        ' name, or when the signature is already one of the ReadedBy entries.
        If IsReaded(UserFirstName, UserLastName) = False AndAlso Array.IndexOf((_ReadedBy & "").Split("+"c), UserSignature) < 0 Then
            ' The old text is kept so that a failed save leaves ReadedBy matching what is stored
            ' in the table.
            Dim oldReadedBy As String = _ReadedBy
            ' Each signature gets a leading "+". Starting from "", signing "AL" gives "+AL", which
            ' splits into {"", "AL"}, so a second call with "AL" finds it at index 1 and appends
            ' nothing.
            _ReadedBy = _ReadedBy & "+" & UserSignature
            ' UpdateEdit writes every field, not only ReadedBy. Its failure results (-2, -4 and 0
            ' after an exception) are all zero or below, and each of them restores the old text.
            If UpdateEdit() > 0 Then
                _IsReadedByMe = True
            Else
                _ReadedBy = oldReadedBy
            End If
        Else
            ' Already recorded by name or by signature, so the flag is set without any database
            ' call.
            _IsReadedByMe = True
        End If
    End Sub

    ' IDisposable
    Private disposedValue As Boolean = False
    ''' <summary>
    ''' The object holds no open connection between calls, since each method opens and closes its
    ''' own, so this only sets the disposed flag.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' SuppressFinalize follows the standard dispose pattern; the class declares no finalizer.
        GC.SuppressFinalize(Me)
    End Sub
End Class
