' Holds one row of the MALogItems table as string fields plus a timestamp, and copies it between
' memory and SQL Server. An object starts in one of three ways: blank with a fresh GUID stamp,
' filled from arguments and the current user, or loaded by stamp through the third constructor or
' LoadByItemStamp. UpdateNew inserts the row only when its stamp is not yet in the table, and
' UpdateEdit rewrites it only when it is. Each write first checks with a SELECT on the same
' connection. After a write succeeds, a clsExportLogger entry records the stamp with the tag "N"
' or "E". The connection string must be set before any database work; with it empty, loads skip
' the query and the update functions return -4.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json.Converters

''' <summary>
''' One log row per instance. Each method opens its own connection and closes it before returning,
''' so an instance holds no open database resources between calls.
''' </summary>
Public Class clsMALogItemItem
    Implements IDisposable

    ''' <summary>
    ''' Key of the row, matched against MAI_ItemStamp in every query. New objects get a GUID string;
    ''' loaded objects keep the stamp they were asked for, even when no row matched.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Stored in MAI_ItemItemStamp. Only the second constructor fills it from an argument; the
    ''' other creation paths leave it empty unless a row is loaded.
    ''' </summary>
    Private _ItemItemStamp As String
    Private _ItemType As String
    Private _ItemNumber As String
    Private _ItemTitle As String
    ''' <summary>
    ''' Set to Date.Now at creation, and also when a loaded row has a null MAI_DateTime, so it is
    ''' never left at the default date.
    ''' </summary>
    Private _DateTime As Date
    Private _Operation As String
    Private _LogUserName As String
    Private _LogUserPosition As String
    Private _ValueType As String
    Private _FromValue As String
    Private _ToValue As String
    ''' <summary>
    ''' In the second constructor this comes from Operation: "New" or any unknown value gives "0",
    ''' "Edit" gives "1" and "Delete" gives "2". Blank objects use "0", but a loaded row with a null
    ''' MAI_LogPicture gives "".
    ''' </summary>
    Private _LogPicture As String
    Private _DongleNumber As String
    ''' <summary>
    ''' Used by every load and update and passed on to clsExportLogger. An empty value makes the
    ''' database methods do nothing, or return -4 in the update functions.
    ''' </summary>
    Private _ConnectionString As String
    ''' <summary>
    ''' Only set by Dispose(Boolean); no other member reads it.
    ''' </summary>
    Private disposedValue As Boolean = False

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property ItemItemStamp() As String
        Get
            Return _ItemItemStamp
        End Get
        Set(ByVal value As String)
            _ItemItemStamp = value
        End Set
    End Property
    Public Property ItemType() As String
        Get
            Return _ItemType
        End Get
        Set(ByVal value As String)
            _ItemType = value
        End Set
    End Property
    Public Property ItemNumber() As String
        Get
            Return _ItemNumber
        End Get
        Set(ByVal value As String)
            _ItemNumber = value
        End Set
    End Property
    Public Property ItemTitle() As String
        Get
            Return _ItemTitle
        End Get
        Set(ByVal value As String)
            _ItemTitle = value
        End Set
    End Property
    ''' <summary>
    ''' Brackets are needed because DateTime is also a type name in Visual Basic.
    ''' </summary>
    Public Property [DateTime]() As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            _DateTime = value
        End Set
    End Property
    Public Property Operation() As String
        Get
            Return _Operation
        End Get
        Set(ByVal value As String)
            _Operation = value
        End Set
    End Property
    Public Property LogUserName() As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property
    Public Property LogUserPosition() As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property
    Public Property ValueType() As String
        Get
            Return _ValueType
        End Get
        Set(ByVal value As String)
            _ValueType = value
        End Set
    End Property
    Public Property FromValue() As String
        Get
            Return _FromValue
        End Get
        Set(ByVal value As String)
            _FromValue = value
        End Set
    End Property
    Public Property ToValue() As String
        Get
            Return _ToValue
        End Get
        Set(ByVal value As String)
            _ToValue = value
        End Set
    End Property
    Public Property LogPicture() As String
        Get
            Return _LogPicture
        End Get
        Set(ByVal value As String)
            _LogPicture = value
        End Set
    End Property
    Public Property DongleNumber() As String
        Get
            Return _DongleNumber
        End Get
        Set(ByVal value As String)
            _DongleNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this after construction changes which database later calls to LoadByItemStamp,
    ''' UpdateNew and UpdateEdit use.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Blank item under a new GUID. LogPicture starts at "0", the same value the second constructor
    ''' uses for "New".
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)
        ' Create New Item
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _ItemItemStamp = ""
        _ItemType = ""
        _ItemNumber = ""
        _ItemTitle = ""
        _DateTime = Date.Now
        _Operation = ""
        _LogUserName = ""
        _LogUserPosition = ""
        _ValueType = ""
        _FromValue = ""
        _ToValue = ""
        _LogPicture = "0"
        _DongleNumber = ""
    End Sub

    ''' <summary>
    ''' Builds a log entry ready for UpdateNew. The stamp is always a new GUID and the time is the
    ''' moment of construction, so two entries built from the same arguments still get different
    ''' keys.
    ''' </summary>
    Public Sub New(ByVal ItemItemStamp As String, ByVal Type As String, ByVal ItemNumber As String, _
                   ByVal ItemTitle As String, ByVal Operation As String, ByVal ValueType As String, _
                   ByVal FromValue As String, ByVal ToValue As String, ByVal DongleNumber As String, ByVal VesselConnectionString As String)
        ' Create New Item
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _ItemItemStamp = ItemItemStamp
        _ItemType = Type
        _ItemNumber = ItemNumber
        _ItemTitle = ItemTitle
        _DateTime = Date.Now
        _Operation = Operation
        ' This requires frmZALVINIA.ZALVINIA.User to be set before construction. The name is stored
        ' as first name, one space, last name.
        _LogUserName = frmZALVINIA.ZALVINIA.User.FirstName & " " & frmZALVINIA.ZALVINIA.User.LastName
        ' Taken from the same user object as the name, so it shares the precondition in the
        ' comment above.
        _LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        _ValueType = ValueType
        _FromValue = FromValue
        _ToValue = ToValue
        ' Turns the operation word into the picture code. For example, Operation "Delete" stores
        ' "2", while an empty or unlisted operation falls to Case Else and stores "0".
        Select Case _Operation
            Case "New"
                _LogPicture = "0"
            Case "Edit"
                _LogPicture = "1"
            Case "Delete"
                _LogPicture = "2"
            Case Else
                _LogPicture = "0"
        End Select
        _DongleNumber = DongleNumber
    End Sub

    ''' <summary>
    ''' Loads an existing row when ItemStamp is non-empty; otherwise it creates a blank item as the
    ''' first constructor does. With a stamp but an empty connection string, only the stamp and
    ''' connection string are set and the other string fields stay Nothing.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        ' Read Existing Item
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp
            ' Load Item
            _ConnectionString = VesselConnectionString
            ' Reads the property, which returns the field just assigned, so this is the argument
            ' checked for emptiness.
            If ConnectionString <> "" Then
                Dim VeCon As New SqlClient.SqlConnection(_ConnectionString)
                ' The stamp is passed as a parameter, so its text never becomes part of the SQL.
                Dim SqlString As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
                Dim SqlCmd As New SqlClient.SqlCommand(SqlString, VeCon)
                SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                Try
                    VeCon.Open()
                    Dim SQReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                    ' Only the first matching row is read; since the stamp is the lookup key, one
                    ' row is expected. Each column maps to its field, and null columns give an
                    ' empty string.
                    If SQReader.Read Then
                        If SQReader("MAI_ItemItemStamp") Is DBNull.Value Then
                            _ItemItemStamp = ""
                        Else
                            _ItemItemStamp = SQReader("MAI_ItemItemStamp").ToString
                        End If

                        If SQReader("MAI_ItemType") Is DBNull.Value Then
                            _ItemType = ""
                        Else
                            _ItemType = SQReader("MAI_ItemType").ToString
                        End If

                        If SQReader("MAI_ItemNumber") Is DBNull.Value Then
                            _ItemNumber = ""
                        Else
                            _ItemNumber = SQReader("MAI_ItemNumber").ToString
                        End If

                        If SQReader("MAI_ItemTitle") Is DBNull.Value Then
                            _ItemTitle = ""
                        Else
                            _ItemTitle = SQReader("MAI_ItemTitle").ToString
                        End If

                        ' A null date falls back to the current time rather than a fixed default.
                        If SQReader("MAI_DateTime") Is DBNull.Value Then
                            _DateTime = Date.Now
                        Else
                            ' CDate converts the reader's boxed value; a non-date value would
                            ' throw and land in the Catch below.
                            _DateTime = CDate(SQReader("MAI_DateTime"))
                        End If

                        If SQReader("MAI_Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = SQReader("MAI_Operation").ToString
                        End If

                        If SQReader("MAI_LogUserName") Is DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = SQReader("MAI_LogUserName").ToString
                        End If

                        If SQReader("MAI_LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = SQReader("MAI_LogUserPosition").ToString
                        End If

                        If SQReader("MAI_ValueType") Is DBNull.Value Then
                            _ValueType = ""
                        Else
                            _ValueType = SQReader("MAI_ValueType").ToString
                        End If

                        If SQReader("MAI_FromValue") Is DBNull.Value Then
                            _FromValue = ""
                        Else
                            _FromValue = SQReader("MAI_FromValue").ToString
                        End If

                        If SQReader("MAI_ToValue") Is DBNull.Value Then
                            _ToValue = ""
                        Else
                            _ToValue = SQReader("MAI_ToValue").ToString
                        End If

                        ' Unlike the blank defaults, a null picture code becomes "" here, not "0".
                        If SQReader("MAI_LogPicture") Is DBNull.Value Then
                            _LogPicture = ""
                        Else
                            _LogPicture = SQReader("MAI_LogPicture").ToString
                        End If

                        If SQReader("MAI_DongleNumber") Is DBNull.Value Then
                            _DongleNumber = ""
                        Else
                            _DongleNumber = SQReader("MAI_DongleNumber").ToString
                        End If
                    Else
                        ' No row for this stamp: fields get blank defaults but the requested stamp
                        ' is kept. For example, loading stamp "abc" that is absent, then calling
                        ' UpdateNew, inserts a new row under "abc".
                        _ConnectionString = VesselConnectionString
                        _ItemItemStamp = ""
                        _ItemType = ""
                        _ItemNumber = ""
                        _ItemTitle = ""
                        _DateTime = Date.Now
                        _Operation = ""
                        _LogUserName = ""
                        _LogUserPosition = ""
                        _ValueType = ""
                        _FromValue = ""
                        _ToValue = ""
                        _LogPicture = "0"
                        _DongleNumber = ""
                    End If
                    ' The reader is closed before the connection; the Finally block below closes
                    ' the connection again, which SqlConnection allows.
                    SQReader.Close()
                    VeCon.Close()

                Catch ex As Exception
                    ' Any failure (open, query, conversion) is shown in a message box and not
                    ' rethrown. The object is left with whatever fields were set before the error,
                    ' and later fields stay Nothing.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VeCon.Close()
                End Try
            End If
        Else
            ' Create New Item
            _ItemStamp = System.Guid.NewGuid.ToString
            ' Empty stamp path: same state as the first constructor, under a fresh GUID.
            _ConnectionString = VesselConnectionString
            _ItemItemStamp = ""
            _ItemType = ""
            _ItemNumber = ""
            _ItemTitle = ""
            _DateTime = Date.Now
            _Operation = ""
            _LogUserName = ""
            _LogUserPosition = ""
            _ValueType = ""
            _FromValue = ""
            _ToValue = ""
            _LogPicture = "0"
            _DongleNumber = ""
        End If
    End Sub


    ''' <summary>
    ''' Reloads this object from the row with the given stamp, using the connection string already
    ''' held. An empty stamp resets it to a blank item with a new GUID and keeps the connection
    ''' string. A non-empty stamp with an empty connection string changes only the stamp.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If Not ItemStamp = "" Then
            _ItemStamp = ItemStamp

            ' The field is read directly here; it is set only by a constructor or the
            ' ConnectionString property, so one of those must have run first.
            If _ConnectionString <> "" Then
                Dim VeCon As New SqlClient.SqlConnection(_ConnectionString)
                Dim SqlString As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
                Dim SqlCmd As New SqlClient.SqlCommand(SqlString, VeCon)
                SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                Try
                    VeCon.Open()
                    Dim SQReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                    ' Same column mapping as the third constructor; change the two together, or
                    ' the objects they produce will differ.
                    If SQReader.Read Then
                        If SQReader("MAI_ItemItemStamp") Is DBNull.Value Then
                            _ItemItemStamp = ""
                        Else
                            _ItemItemStamp = SQReader("MAI_ItemItemStamp").ToString
                        End If

                        If SQReader("MAI_ItemType") Is DBNull.Value Then
                            _ItemType = ""
                        Else
                            _ItemType = SQReader("MAI_ItemType").ToString
                        End If

                        If SQReader("MAI_ItemNumber") Is DBNull.Value Then
                            _ItemNumber = ""
                        Else
                            _ItemNumber = SQReader("MAI_ItemNumber").ToString
                        End If

                        If SQReader("MAI_ItemTitle") Is DBNull.Value Then
                            _ItemTitle = ""
                        Else
                            _ItemTitle = SQReader("MAI_ItemTitle").ToString
                        End If

                        If SQReader("MAI_DateTime") Is DBNull.Value Then
                            _DateTime = Date.Now
                        Else
                            _DateTime = CDate(SQReader("MAI_DateTime"))
                        End If

                        If SQReader("MAI_Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = SQReader("MAI_Operation").ToString
                        End If

                        If SQReader("MAI_LogUserName") Is DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = SQReader("MAI_LogUserName").ToString
                        End If

                        If SQReader("MAI_LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = SQReader("MAI_LogUserPosition").ToString
                        End If

                        If SQReader("MAI_ValueType") Is DBNull.Value Then
                            _ValueType = ""
                        Else
                            _ValueType = SQReader("MAI_ValueType").ToString
                        End If

                        If SQReader("MAI_FromValue") Is DBNull.Value Then
                            _FromValue = ""
                        Else
                            _FromValue = SQReader("MAI_FromValue").ToString
                        End If

                        If SQReader("MAI_ToValue") Is DBNull.Value Then
                            _ToValue = ""
                        Else
                            _ToValue = SQReader("MAI_ToValue").ToString
                        End If

                        If SQReader("MAI_LogPicture") Is DBNull.Value Then
                            _LogPicture = ""
                        Else
                            _LogPicture = SQReader("MAI_LogPicture").ToString
                        End If

                        If SQReader("MAI_DongleNumber") Is DBNull.Value Then
                            _DongleNumber = ""
                        Else
                            _DongleNumber = SQReader("MAI_DongleNumber").ToString
                        End If
                    Else
                        ' No row found: the fields are blanked but the new stamp is kept, so a
                        ' following UpdateNew inserts under that stamp.
                        _ItemItemStamp = ""
                        _ItemType = ""
                        _ItemNumber = ""
                        _ItemTitle = ""
                        _DateTime = Date.Now
                        _Operation = ""
                        _LogUserName = ""
                        _LogUserPosition = ""
                        _ValueType = ""
                        _FromValue = ""
                        _ToValue = ""
                        _LogPicture = "0"
                        _DongleNumber = ""
                    End If
                    SQReader.Close()
                    VeCon.Close()

                Catch ex As Exception
                    ' Errors are reported and swallowed, as in the constructor, so callers cannot
                    ' tell a failed load from a missing row.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VeCon.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _ItemItemStamp = ""
            _ItemType = ""
            _ItemNumber = ""
            _ItemTitle = ""
            _DateTime = Date.Now
            _Operation = ""
            _LogUserName = ""
            _LogUserPosition = ""
            _ValueType = ""
            _FromValue = ""
            _ToValue = ""
            _LogPicture = "0"
            _DongleNumber = ""
        End If
    End Sub

    ''' <summary>
    ''' Inserts this object as a new row. Returns the number of rows inserted, -1 if a row with this
    ''' stamp already exists, and -4 if there is no connection string. When an exception is caught,
    ''' the function value was never assigned and it returns 0. IsFromExport and SyncFileName only
    ''' go to the export logger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim VeCon As New SqlClient.SqlConnection(ConnectionString)
            Dim SqlString As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
            Dim SqlCmd As New SqlClient.SqlCommand(SqlString, VeCon)
            SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
            Try
                VeCon.Open()
                Dim SQReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                ' An insert happens only when the existence check finds nothing, so calling
                ' UpdateNew twice on the same object gives -1 the second time.
                If Not SQReader.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection; an open SqlDataReader blocks further commands on that
                    ' connection.
                    SQReader.Close()
                    ' The INSERT has no column list, so the fourteen values must stay in the
                    ' table's column order. Adding or reordering columns in MALogItems needs a
                    ' matching change here.
                    SqlString = "INSERT INTO MALogItems VALUES (@MAI_ItemStamp, @MAI_ItemItemStamp, @MAI_ItemType, @MAI_ItemNumber, @MAI_ItemTitle, " +
                                "@MAI_DateTime, @MAI_Operation, @MAI_LogUserName, @MAI_LogUserPosition, @MAI_ValueType, @MAI_FromValue, @MAI_ToValue, @MAI_LogPicture, @MAI_DongleNumber)"
                    SqlCmd = New SqlClient.SqlCommand(SqlString, VeCon)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemItemStamp", _ItemItemStamp)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemType", _ItemType)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemNumber", _ItemNumber)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemTitle", _ItemTitle)
                    SqlCmd.Parameters.AddWithValue("@MAI_DateTime", _DateTime)
                    SqlCmd.Parameters.AddWithValue("@MAI_Operation", _Operation)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogUserName", _LogUserName)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogUserPosition", _LogUserPosition)
                    SqlCmd.Parameters.AddWithValue("@MAI_ValueType", _ValueType)
                    SqlCmd.Parameters.AddWithValue("@MAI_FromValue", _FromValue)
                    SqlCmd.Parameters.AddWithValue("@MAI_ToValue", _ToValue)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogPicture", _LogPicture)
                    SqlCmd.Parameters.AddWithValue("@MAI_DongleNumber", _DongleNumber)
                    ' ExecuteNonQuery returns the rows affected, normally 1 for this single-row
                    ' insert; that count becomes the return value.
                    Dim RCount As Integer = SqlCmd.ExecuteNonQuery
                    ' The connection is closed before the export logger runs, and the logger is
                    ' given the connection string rather than this connection.
                    VeCon.Close()

                    ' Records the stamp with the tag "N" for a new row, and the DBSystem value of
                    ' frmZALVINIA.ZALVINIA. It runs only after a successful insert; if it throws,
                    ' the row stays written but the function returns 0.
                    Dim _ExportLogger As New clsExportLogger("_clsExMALogItemItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    _ExportLogger.UpdateNewEntry(IsFromExport)
                    UpdateNew = RCount
                Else
                    VeCon.Close()
                    ' Duplicate stamp: nothing is written and no export entry is made.
                    UpdateNew = -1
                End If
            Catch ex As Exception
                ' The message box is the only report of the error; the caller sees 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VeCon.Close()
            End Try
        Else
            ' No connection string: no connection is attempted.
            UpdateNew = -4
        End If
    End Function

    ''' <summary>
    ''' Overwrites the existing row that has this stamp with every field of the object. Returns the
    ''' rows updated, -2 if no row has this stamp, -4 if there is no connection string, and 0 after
    ''' a caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim VeCon As New SqlClient.SqlConnection(ConnectionString)
            Dim SqlString As String = "SELECT * FROM MALogItems WHERE MAI_ItemStamp=@MAI_ItemStamp"
            Dim SqlCmd As New SqlClient.SqlCommand(SqlString, VeCon)
            SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
            Try
                VeCon.Open()
                Dim SQReader As SqlClient.SqlDataReader = SqlCmd.ExecuteReader()
                ' The reverse of UpdateNew: the update runs only when the row exists, so an object
                ' that was never inserted gets -2 rather than being created.
                If SQReader.Read Then
                    SQReader.Close()
                    ' All columns are rewritten, including the stamp, which is set to the same
                    ' value the WHERE clause matches, so the key does not change. Fields still
                    ' Nothing or empty overwrite the stored values.
                    SqlString = "UPDATE MALogItems SET MAI_ItemStamp=@MAI_ItemStamp, MAI_ItemItemStamp=@MAI_ItemItemStamp, MAI_ItemType=@MAI_ItemType, " +
                                "MAI_ItemNumber=@MAI_ItemNumber, MAI_ItemTitle=@MAI_ItemTitle, MAI_DateTime=@MAI_DateTime, " +
                                "MAI_Operation=@MAI_Operation, MAI_LogUserName=@MAI_LogUserName, MAI_LogUserPosition=@MAI_LogUserPosition, " +
                                "MAI_ValueType=@MAI_ValueType, MAI_FromValue=@MAI_FromValue, MAI_ToValue=@MAI_ToValue, " +
                                "MAI_LogPicture=@MAI_LogPicture, MAI_DongleNumber=@MAI_DongleNumber WHERE MAI_ItemStamp=@MAI_ItemStamp"
                    SqlCmd = New SqlClient.SqlCommand(SqlString, VeCon)
                    ' A single @MAI_ItemStamp parameter serves both the SET and the WHERE clause.
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemStamp", _ItemStamp)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemItemStamp", _ItemItemStamp)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemType", _ItemType)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemNumber", _ItemNumber)
                    SqlCmd.Parameters.AddWithValue("@MAI_ItemTitle", _ItemTitle)
                    SqlCmd.Parameters.AddWithValue("@MAI_DateTime", _DateTime)
                    SqlCmd.Parameters.AddWithValue("@MAI_Operation", _Operation)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogUserName", _LogUserName)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogUserPosition", _LogUserPosition)
                    SqlCmd.Parameters.AddWithValue("@MAI_ValueType", _ValueType)
                    SqlCmd.Parameters.AddWithValue("@MAI_FromValue", _FromValue)
                    SqlCmd.Parameters.AddWithValue("@MAI_ToValue", _ToValue)
                    SqlCmd.Parameters.AddWithValue("@MAI_LogPicture", _LogPicture)
                    SqlCmd.Parameters.AddWithValue("@MAI_DongleNumber", _DongleNumber)
                    Dim RCount As Integer = SqlCmd.ExecuteNonQuery
                    VeCon.Close()

                    ' Same logging as UpdateNew, with the tag "E" for an edit; it runs only after
                    ' the UPDATE has executed.
                    Dim _ExportLogger As New clsExportLogger("_clsExMALogItemItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    _ExportLogger.UpdateNewEntry(IsFromExport)
                    UpdateEdit = RCount
                Else
                    VeCon.Close()
                    ' Missing row: nothing is written and nothing is logged.
                    UpdateEdit = -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VeCon.Close()
            End Try
        Else
            ' No connection string: no connection is attempted.
            UpdateEdit = -4
        End If
    End Function

    ''' <summary>
    ''' Only marks the object as disposed. There is nothing to release, because each method closes
    ''' its own connection before returning.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
