' Holds one row of the DROilOperation table in a SQL Server database and moves it between memory
' and that table. A constructor or Load fills the private fields in one of three ways: from the
' row found by ItemStamp, from defaults via ResetToNewEntry, or by looking up an oil name in the
' Oils table. Callers then set properties and call an Update method. Each Update method first
' re-reads the row by ItemStamp, then either acts or returns a negative code. UpdateNew,
' UpdateDelete, UpdateUnDelete and ExportAsNew also pass the stamp and an action letter to
' clsExportLogger; UpdateEdit and UpdateEditMaster do not. Each database method opens its own
' connection from the stored connection string and shows exceptions raised inside its Try block in
' a message box instead of rethrowing them.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports IXNOVO.clsExportLogger
Imports Newtonsoft.Json

''' <summary>
''' Every method creates and closes its own SqlConnection, so no connection outlives a call and an
''' instance can be kept between calls.
''' </summary>
Public Class clsDROilOperation
    Implements IDisposable

    ''' <summary>
    ''' Key of the row: every SELECT, INSERT and UPDATE in this class matches on it. ResetToNewEntry
    ''' never changes it, so after a failed lookup the requested stamp is kept and a later UpdateNew
    ''' inserts under that same value.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Private _DRItemItemStamp As String
    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(ByVal value As String)
            _DRItemItemStamp = value
        End Set
    End Property

    Private _DRNumber As String
    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(ByVal value As String)
            _DRNumber = value
        End Set
    End Property

    Private _DRItemType As String
    Public Property DRItemType() As String
        Get
            Return _DRItemType
        End Get
        Set(ByVal value As String)
            _DRItemType = value
        End Set
    End Property

    Private _OwnerVoyageNumber As String
    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    Private _ChartererVoyageNumber As String
    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Wherever a default is used this becomes noon of the current day.
    ''' Date.Now.Add(-Date.Now.TimeOfDay) drops the time of day and AddHours(12) then sets 12:00, so
    ''' a call made at 09:45 yields 12:00 of that same day.
    ''' </summary>
    Private _OperationDate As Date
    Public Property OperationDate() As Date
        Get
            Return _OperationDate
        End Get
        Set(ByVal value As Date)
            _OperationDate = value
        End Set
    End Property

    ''' <summary>
    ''' Must be non-empty for any Update method to touch the database; with an empty value those
    ''' methods skip all work and return the Integer default 0. Every default path sets it to "C".
    ''' </summary>
    Private _OperationKind As String
    Public Property OperationKind() As String
        Get
            Return _OperationKind
        End Get
        Set(ByVal value As String)
            _OperationKind = value
        End Set
    End Property

    Private _UserSignature As String
    Public Property UserSignature() As String
        Get
            Return _UserSignature
        End Get
        Set(ByVal value As String)
            _UserSignature = value
        End Set
    End Property

    Private _OilName As String
    Public Property OilName() As String
        Get
            Return _OilName
        End Get
        Set(ByVal value As String)
            _OilName = value
        End Set
    End Property

    Private _OilGroup As String
    Public Property OilGroup() As String
        Get
            Return _OilGroup
        End Get
        Set(ByVal value As String)
            _OilGroup = value
        End Set
    End Property

    Private _OilDescription As String
    Public Property OilDescription() As String
        Get
            Return _OilDescription
        End Get
        Set(ByVal value As String)
            _OilDescription = value
        End Set
    End Property

    ''' <summary>
    ''' The reader value for Quantity is assigned without an explicit cast, so it is converted at
    ''' run time. A value that cannot convert raises inside the Try block and ends in the message
    ''' box.
    ''' </summary>
    Private _Quantity As Single
    Public Property Quantity() As Single
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Single)
            _Quantity = value
        End Set
    End Property

    Private _DeliveryPlace As String
    Public Property DeliveryPlace() As String
        Get
            Return _DeliveryPlace
        End Get
        Set(ByVal value As String)
            _DeliveryPlace = value
        End Set
    End Property

    Private _DelivererName As String
    Public Property DelivererName() As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal value As String)
            _DelivererName = value
        End Set
    End Property

    Private _Comments As String
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal value As String)
            _Comments = value
        End Set
    End Property

    ''' <summary>
    ''' Soft-delete flag. Only the INSERT, UpdateDelete and UpdateUnDelete write it to the table.
    ''' UpdateEdit leaves the column as it is, so setting this property and then calling UpdateEdit
    ''' does not change the stored flag.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property


    ''' <summary>
    ''' True after ResetToNewEntry or the oil-name constructor, False only after a row has been
    ''' read. Nothing in this class reads it or clears it after UpdateNew, so it reflects how the
    ''' object was filled, not whether the row now exists.
    ''' </summary>
    Private _IsNew As Boolean
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value makes every Update method return -4 and makes the constructors and Load skip
    ''' their database reads.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Starts a blank entry under a fresh GUID stamp. The stamp is assigned before ResetToNewEntry
    ''' because the reset leaves the stamp alone; the connection string is only stored and nothing
    ''' is read.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        ResetToNewEntry()
        _ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Builds a new entry tied to a DR item and pre-fills the oil name, description and group from
    ''' the Oils table. Whatever the lookup finds, nothing is written to DROilOperation until
    ''' UpdateNew is called.
    ''' </summary>
    Public Sub New(ByVal OilName As String, ByVal DRItemItemStamp As String, ByVal DRNumber As String, ByVal DRItemType As String, ByVal VesselConnectionString As String)
        _ItemStamp = System.Guid.NewGuid.ToString
        _DRItemItemStamp = DRItemItemStamp
        _DRNumber = DRNumber
        _DRItemType = DRItemType
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "C"
        _UserSignature = ""
        _ConnectionString = VesselConnectionString

        ' With no connection string the Oils lookup is skipped, and the three oil fields keep
        ' their type default Nothing rather than empty strings.
        If ConnectionString <> "" Then
            Dim ChartererConnect As String = _ConnectionString
            Dim ChartererDBConnection As New SqlClient.SqlConnection(ChartererConnect)
            ' Parameterised match on OilName. Only the first returned row is read, so duplicate
            ' oil names resolve to whichever row the server returns first.
            Dim SelectionQuery As String = "SELECT * FROM Oils WHERE OilName=@OilName"
            Dim mySQL_Command_Select As New SqlClient.SqlCommand(SelectionQuery, ChartererDBConnection)
            mySQL_Command_Select.Parameters.AddWithValue("@OilName", OilName)
            Try
                ChartererDBConnection.Open()
                Dim mySQLReader_Select As SqlClient.SqlDataReader = mySQL_Command_Select.ExecuteReader
                If mySQLReader_Select.Read Then
                    ' A null OilName column falls back to the name the caller asked for; otherwise
                    ' the spelling stored in Oils replaces it.
                    If mySQLReader_Select.Item("OilName") Is DBNull.Value Then _OilName = OilName Else _OilName = mySQLReader_Select.Item("OilName").ToString
                    If mySQLReader_Select.Item("OilDescription") Is DBNull.Value Then _OilDescription = "" Else _OilDescription = mySQLReader_Select.Item("OilDescription").ToString
                    If mySQLReader_Select.Item("OilGroup") Is DBNull.Value Then _OilGroup = "" Else _OilGroup = mySQLReader_Select.Item("OilGroup").ToString
                Else
                    ' No matching oil: the oil fields are cleared, so the requested name is
                    ' discarded rather than kept.
                    _OilName = ""
                    _OilDescription = ""
                    _OilGroup = ""
                    _IsNew = True
                End If
                mySQLReader_Select.Close()
                ' Closing here and again in Finally is harmless, because SqlConnection.Close may
                ' be called on an already closed connection.
                ChartererDBConnection.Close()
            Catch ex As Exception
                ' A lookup error shows a message box and leaves the oil fields empty. Construction
                ' still finishes and the quantity, place and flag defaults below are still applied.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                _OilName = ""
                _OilDescription = ""
                _OilGroup = ""
            Finally
                ' Runs after both the normal path and the Catch, so the connection is closed even
                ' when Open or ExecuteReader throws.
                ChartererDBConnection.Close()
            End Try
        End If
        _Quantity = 0
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        ' Forced True even when the oil was found, because this constructor never checks
        ' DROilOperation for an existing row.
        _IsNew = True


    End Sub


    ''' <summary>
    ''' Loads an existing row by stamp or prepares a new entry. A non-empty stamp with a connection
    ''' string reads the row. A non-empty stamp without one keeps the stamp and resets to defaults.
    ''' An empty stamp gets a fresh GUID and defaults.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        _ItemStamp = ItemStamp
        _ConnectionString = VesselConnectionString

        ' Handles the no-connection case. The read below is then skipped because its inner
        ' connection-string test fails.
        If ItemStamp <> "" AndAlso _ConnectionString = "" Then
            ResetToNewEntry()
        End If

        If ItemStamp <> "" Then
            If _ConnectionString <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselDBConnection.Open()
                    ' The stamp is treated as unique: only the first matching row is read.
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If mySQLReader.Read Then

                        ' Each column is tested for DBNull before use. Nulls become empty strings
                        ' or the same defaults ResetToNewEntry uses (noon today, "C", 0, False),
                        ' so no field is left Nothing after a successful read.
                        If mySQLReader.Item("DRItemItemStamp") Is DBNull.Value Then _DRItemItemStamp = "" Else _DRItemItemStamp = mySQLReader.Item("DRItemItemStamp").ToString
                        If mySQLReader.Item("DRNumber") Is DBNull.Value Then _DRNumber = "" Else _DRNumber = mySQLReader.Item("DRNumber").ToString
                        If mySQLReader.Item("DRItemType") Is DBNull.Value Then _DRItemType = "" Else _DRItemType = mySQLReader.Item("DRItemType").ToString

                        If mySQLReader.Item("OwnerVoyageNumber") Is DBNull.Value Then _OwnerVoyageNumber = "" Else _OwnerVoyageNumber = mySQLReader.Item("OwnerVoyageNumber").ToString
                        If mySQLReader.Item("ChartererVoyageNumber") Is DBNull.Value Then _ChartererVoyageNumber = "" Else _ChartererVoyageNumber = mySQLReader.Item("ChartererVoyageNumber").ToString
                        If mySQLReader.Item("OperationDate") Is DBNull.Value Then _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12) Else _OperationDate = mySQLReader.Item("OperationDate")

                        ' A null kind becomes "C", which keeps the OperationKind test in the
                        ' Update methods passing.
                        If mySQLReader.Item("OperationKind") Is DBNull.Value Then _OperationKind = "C" Else _OperationKind = mySQLReader.Item("OperationKind").ToString
                        If mySQLReader.Item("UserSignature") Is DBNull.Value Then _UserSignature = "" Else _UserSignature = mySQLReader.Item("UserSignature").ToString

                        If mySQLReader.Item("OilName") Is DBNull.Value Then _OilName = "" Else _OilName = mySQLReader.Item("OilName").ToString
                        If mySQLReader.Item("OilGroup") Is DBNull.Value Then _OilGroup = "" Else _OilGroup = mySQLReader.Item("OilGroup").ToString
                        If mySQLReader.Item("OilDescription") Is DBNull.Value Then _OilDescription = "" Else _OilDescription = mySQLReader.Item("OilDescription").ToString
                        If mySQLReader.Item("Quantity") Is DBNull.Value Then _Quantity = 0 Else _Quantity = mySQLReader.Item("Quantity")

                        If mySQLReader.Item("DeliveryPlace") Is DBNull.Value Then _DeliveryPlace = "" Else _DeliveryPlace = mySQLReader.Item("DeliveryPlace").ToString
                        If mySQLReader.Item("DelivererName") Is DBNull.Value Then _DelivererName = "" Else _DelivererName = mySQLReader.Item("DelivererName").ToString
                        If mySQLReader.Item("Comments") Is DBNull.Value Then _Comments = "" Else _Comments = mySQLReader.Item("Comments").ToString
                        If mySQLReader.Item("IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = mySQLReader.Item("IsDeleted")

                        ' Only a row that was actually read marks the object as existing.
                        _IsNew = False

                    Else
                        ' No row for the stamp: the fields reset to a new entry but the requested
                        ' stamp is kept, so UpdateNew will insert under it.
                        ResetToNewEntry()
                        _ConnectionString = VesselConnectionString
                    End If

                    mySQLReader.Close()
                    VesselDBConnection.Close()
                Catch ex As Exception
                    ' Fields assigned before the failure keep their values, and the rest keep
                    ' their type defaults (strings Nothing, IsNew False). The object can therefore
                    ' be half-filled, and the caller gets no signal beyond the message box.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            ' An empty stamp means a new entry; a GUID string is generated so that each saved row
            ' gets a distinct key.
            _ItemStamp = System.Guid.NewGuid.ToString
            ResetToNewEntry()
            _ConnectionString = VesselConnectionString
        End If

    End Sub


    ''' <summary>
    ''' Refills an existing instance using the same logic as the stamp constructor, with one
    ''' difference. A non-empty stamp with an empty connection string only stores those two values
    ''' and leaves every other field as it was, instead of resetting them.
    ''' </summary>
    Public Sub [Load](ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        _ItemStamp = ItemStamp
        _ConnectionString = VesselConnectionString

        If ItemStamp <> "" Then
            If _ConnectionString <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If mySQLReader.Read Then

                        If mySQLReader.Item("DRItemItemStamp") Is DBNull.Value Then _DRItemItemStamp = "" Else _DRItemItemStamp = mySQLReader.Item("DRItemItemStamp").ToString
                        If mySQLReader.Item("DRNumber") Is DBNull.Value Then _DRNumber = "" Else _DRNumber = mySQLReader.Item("DRNumber").ToString
                        If mySQLReader.Item("DRItemType") Is DBNull.Value Then _DRItemType = "" Else _DRItemType = mySQLReader.Item("DRItemType").ToString

                        If mySQLReader.Item("OwnerVoyageNumber") Is DBNull.Value Then _OwnerVoyageNumber = "" Else _OwnerVoyageNumber = mySQLReader.Item("OwnerVoyageNumber").ToString
                        If mySQLReader.Item("ChartererVoyageNumber") Is DBNull.Value Then _ChartererVoyageNumber = "" Else _ChartererVoyageNumber = mySQLReader.Item("ChartererVoyageNumber").ToString
                        If mySQLReader.Item("OperationDate") Is DBNull.Value Then _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12) Else _OperationDate = mySQLReader.Item("OperationDate")

                        If mySQLReader.Item("OperationKind") Is DBNull.Value Then _OperationKind = "C" Else _OperationKind = mySQLReader.Item("OperationKind").ToString
                        If mySQLReader.Item("UserSignature") Is DBNull.Value Then _UserSignature = "" Else _UserSignature = mySQLReader.Item("UserSignature").ToString

                        If mySQLReader.Item("OilName") Is DBNull.Value Then _OilName = "" Else _OilName = mySQLReader.Item("OilName").ToString
                        If mySQLReader.Item("OilGroup") Is DBNull.Value Then _OilGroup = "" Else _OilGroup = mySQLReader.Item("OilGroup").ToString
                        If mySQLReader.Item("OilDescription") Is DBNull.Value Then _OilDescription = "" Else _OilDescription = mySQLReader.Item("OilDescription").ToString
                        If mySQLReader.Item("Quantity") Is DBNull.Value Then _Quantity = 0 Else _Quantity = mySQLReader.Item("Quantity")

                        If mySQLReader.Item("DeliveryPlace") Is DBNull.Value Then _DeliveryPlace = "" Else _DeliveryPlace = mySQLReader.Item("DeliveryPlace").ToString
                        If mySQLReader.Item("DelivererName") Is DBNull.Value Then _DelivererName = "" Else _DelivererName = mySQLReader.Item("DelivererName").ToString
                        If mySQLReader.Item("Comments") Is DBNull.Value Then _Comments = "" Else _Comments = mySQLReader.Item("Comments").ToString
                        If mySQLReader.Item("IsDeleted") Is DBNull.Value Then _IsDeleted = False Else _IsDeleted = mySQLReader.Item("IsDeleted")

                        _IsNew = False

                    Else
                        ' Unknown stamp: reset to defaults with the requested stamp kept, so a
                        ' later UpdateNew creates the row under this stamp.
                        ResetToNewEntry()
                        _ConnectionString = VesselConnectionString
                    End If

                    mySQLReader.Close()
                    VesselDBConnection.Close()
                Catch ex As Exception
                    ' Fields already overwritten before the failure stay overwritten, so after an
                    ' error the instance mixes values from the new row with those it held before.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            ' An empty stamp turns the instance into a fresh blank entry under a new GUID.
            _ItemStamp = System.Guid.NewGuid.ToString
            ResetToNewEntry()
            _ConnectionString = VesselConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Inserts the current field values as a new row, but only if no row with this stamp exists
    ''' yet. It returns the rows affected by the INSERT (1 on success), -1 when the stamp is already
    ''' present, -4 without a connection string, and 0 when OperationKind is empty or an exception
    ''' is caught. IsFromExport and SyncFileName go only to the export logger.
    ''' </summary>
    Public Function [UpdateNew](Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        'Return 1 means successful new update
        'Return 0 means that nothing happened, and that may be an error in UpdateNew function
        'Return negative means error

        If _ConnectionString <> "" Then
            ' An empty OperationKind skips the whole block; control then reaches End Function and
            ' the Integer result is 0.
            If _OperationKind <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    ' Existence check first. The reader must be closed before the INSERT runs on
                    ' the same connection, since a SqlConnection allows only one open reader
                    ' unless multiple active result sets are enabled.
                    If Not mySQLReader.Read Then
                        mySQLReader.Close()

                        ' The INSERT has no column list, so the 17 parameters are matched to the
                        ' table's columns by position. The table must have exactly these columns
                        ' in this order, ItemStamp first and IsDeleted last.
                        SelectionQuery = "INSERT INTO DROilOperation VALUES (@ItemStamp, @DRItemItemStamp, @DRNumber, @DRItemType, @OwnerVoyageNumber, @ChartererVoyageNumber, @OperationDate, @OperationKind, @UserSignature, @OilName, @OilGroup, @OilDescription, @Quantity, @DeliveryPlace, @DelivererName, @Comments, @IsDeleted)"
                        Dim myAccess_Command_Insert As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)

                        myAccess_Command_Insert.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        myAccess_Command_Insert.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        myAccess_Command_Insert.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        myAccess_Command_Insert.Parameters.AddWithValue("@DRItemType", _DRItemType)

                        myAccess_Command_Insert.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        myAccess_Command_Insert.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        myAccess_Command_Insert.Parameters.AddWithValue("@OperationDate", _OperationDate)

                        myAccess_Command_Insert.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        myAccess_Command_Insert.Parameters.AddWithValue("@UserSignature", _UserSignature)

                        myAccess_Command_Insert.Parameters.AddWithValue("@OilName", _OilName)
                        myAccess_Command_Insert.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        myAccess_Command_Insert.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        myAccess_Command_Insert.Parameters.AddWithValue("@Quantity", _Quantity)

                        myAccess_Command_Insert.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        myAccess_Command_Insert.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        myAccess_Command_Insert.Parameters.AddWithValue("@Comments", _Comments)
                        myAccess_Command_Insert.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim ReturnValue As Integer
                        ReturnValue = myAccess_Command_Insert.ExecuteNonQuery()
                        ' The connection is closed before logging. If the logger throws, the Catch
                        ' below shows the error and the function returns 0 even though the row has
                        ' already been inserted.
                        VesselDBConnection.Close()

                        ' Records the insert under action letter "N" with the table tag
                        ' "_clsExOilOperation" and the stamp, passing SyncFileName through;
                        ' IsFromExport is handed to UpdateNewEntry.
                        Dim clsLogger As New clsExportLogger("_clsExOilOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OC", SyncFileName, "")
                        clsLogger.UpdateNewEntry(IsFromExport)

                        Return ReturnValue

                    Else
                        mySQLReader.Close()
                        VesselDBConnection.Close()

                        ' -1: a row with this stamp already exists and nothing is written; an
                        ' existing row is changed through UpdateEdit instead.
                        Return -1

                    End If

                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            ' -4: no connection string, so nothing was attempted.
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Overwrites every column of the existing row except IsDeleted with the current field values.
    ''' It returns the rows affected, -2 when no row has this stamp, -4 without a connection string,
    ''' and 0 when OperationKind is empty or an exception is caught. Unlike UpdateNew, it writes no
    ''' export log entry.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If (mySQLReader.Read()) Then
                        mySQLReader.Close()

                        ' ItemStamp is both set and matched with the same value, so the key never
                        ' changes. IsDeleted is absent from the SET list, so the soft-delete state
                        ' survives an edit.
                        SelectionQuery = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType," & _
                                                        " OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate, OperationKind=@OperationKind, UserSignature=@UserSignature," & _
                                                        " OilName=@OilName, OilGroup=@OilGroup, OilDescription=@OilDescription, Quantity=@Quantity," & _
                                                        " DeliveryPlace=@DeliveryPlace, DelivererName=@DelivererName, Comments=@Comments" & _
                                                        " WHERE ItemStamp=@ItemStamp"
                        Dim myAccess_Command_Update As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)

                        myAccess_Command_Update.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRItemType", _DRItemType)

                        myAccess_Command_Update.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@OperationDate", _OperationDate)

                        myAccess_Command_Update.Parameters.AddWithValue("@OperationKind", _OperationKind)
                        myAccess_Command_Update.Parameters.AddWithValue("@UserSignature", _UserSignature)

                        myAccess_Command_Update.Parameters.AddWithValue("@OilName", _OilName)
                        myAccess_Command_Update.Parameters.AddWithValue("@OilGroup", _OilGroup)
                        myAccess_Command_Update.Parameters.AddWithValue("@OilDescription", _OilDescription)
                        myAccess_Command_Update.Parameters.AddWithValue("@Quantity", _Quantity)

                        myAccess_Command_Update.Parameters.AddWithValue("@DeliveryPlace", _DeliveryPlace)
                        myAccess_Command_Update.Parameters.AddWithValue("@DelivererName", _DelivererName)
                        myAccess_Command_Update.Parameters.AddWithValue("@Comments", _Comments)

                        Dim ReturnValue As Integer
                        ' Rows affected: 1 for a unique stamp, more if the stamp appears more than
                        ' once in the table.
                        ReturnValue = myAccess_Command_Update.ExecuteNonQuery
                        VesselDBConnection.Close()

                        Return ReturnValue

                    Else
                        mySQLReader.Close()
                        VesselDBConnection.Close()


                        Return -2

                    End If


                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Writes only the first seven columns: the stamp, the DR item fields, the two voyage numbers
    ''' and OperationDate. Oil, quantity, delivery, comments and deletion state in the table stay
    ''' untouched. It has the same return codes as UpdateEdit and writes no export log entry.
    ''' </summary>
    Public Function UpdateEditMaster(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If (mySQLReader.Read()) Then
                        mySQLReader.Close()

                        SelectionQuery = "UPDATE DROilOperation SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DRNumber=@DRNumber, DRItemType=@DRItemType," & _
                                                        " OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, OperationDate=@OperationDate" & _
                                                        " WHERE ItemStamp=@ItemStamp"
                        Dim myAccess_Command_Update As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)

                        myAccess_Command_Update.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRNumber", _DRNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@DRItemType", _DRItemType)

                        myAccess_Command_Update.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                        myAccess_Command_Update.Parameters.AddWithValue("@OperationDate", _OperationDate)

                        Dim ReturnValue As Integer
                        ReturnValue = myAccess_Command_Update.ExecuteNonQuery
                        VesselDBConnection.Close()

                        Return ReturnValue

                    Else
                        mySQLReader.Close()
                        VesselDBConnection.Close()

                        Return -2

                    End If


                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted to true, then logs it with action letter "D". It
    ''' returns the rows affected, -3 when no row has this stamp, -4 without a connection string,
    ''' and 0 when OperationKind is empty or an exception is caught.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If (mySQLReader.Read()) Then
                        mySQLReader.Close()

                        SelectionQuery = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim myAccess_Command_Update As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                        ' The in-memory flag is set before the UPDATE runs, so if ExecuteNonQuery
                        ' throws, the object reports deleted while the table does not.
                        _IsDeleted = True
                        myAccess_Command_Update.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim ReturnValue As Integer
                        ReturnValue = myAccess_Command_Update.ExecuteNonQuery
                        VesselDBConnection.Close()

                        ' Logged only after the UPDATE has returned; a row count of zero is logged
                        ' the same way as a success.
                        Dim clsLogger As New clsExportLogger("_clsExOilOperation", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OC", SyncFileName, "")
                        clsLogger.UpdateNewEntry(IsFromExport)

                        Return ReturnValue

                    Else
                        mySQLReader.Close()
                        VesselDBConnection.Close()

                        Return -3

                    End If

                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            Return -4
        End If

    End Function

    ''' <summary>
    ''' Mirror of UpdateDelete: clears IsDeleted in the table and in memory and logs action letter
    ''' "U". It uses the same return codes, including -3 for an unknown stamp.
    ''' </summary>
    Public Function UpdateUnDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _OperationKind <> "" Then

                Dim SQL_Connection As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(SQL_Connection)
                Dim SelectionQuery As String = "SELECT * FROM DROilOperation WHERE ItemStamp=@ItemStamp"
                Dim mySQL_Command As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                mySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim mySQLReader As SqlClient.SqlDataReader = mySQL_Command.ExecuteReader
                    If (mySQLReader.Read()) Then
                        mySQLReader.Close()

                        SelectionQuery = "UPDATE DROilOperation SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                        Dim myAccess_Command_Update As New SqlClient.SqlCommand(SelectionQuery, VesselDBConnection)
                        ' Set before the UPDATE, as in UpdateDelete, so a failed UPDATE still
                        ' leaves the object showing not deleted.
                        _IsDeleted = False
                        myAccess_Command_Update.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        myAccess_Command_Update.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                        Dim ReturnValue As Integer
                        ReturnValue = myAccess_Command_Update.ExecuteNonQuery
                        VesselDBConnection.Close()

                        'Log the unDeletion action to be exported

                        Dim clsLogger As New clsExportLogger("_clsExOilOperation", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OC", SyncFileName, "")
                        clsLogger.UpdateNewEntry(IsFromExport)

                        Return ReturnValue

                    Else
                        mySQLReader.Close()
                        VesselDBConnection.Close()

                        Return -3

                    End If

                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Queues the current stamp for export as a new entry, with no sync file name and IsFromExport
    ''' False. It neither checks nor writes DROilOperation, so it can log a stamp that has no row.
    ''' </summary>
    Public Sub ExportAsNew()
        'Log the New Oil Operation to be exported
        Dim clsLogger As New clsExportLogger("_clsExOilOperation", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "OC", "", "")
        clsLogger.UpdateNewEntry(False)
    End Sub


    ''' <summary>
    ''' The fields of a new, unsaved entry. The stamp and the connection string are left as they are.
    ''' </summary>
    Private Sub ResetToNewEntry()
        _DRItemItemStamp = ""
        _DRNumber = ""
        _DRItemType = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        ' Noon of today, the same default the constructors and loaders use for a null or missing
        ' date.
        _OperationDate = Date.Now.Add(-Date.Now.TimeOfDay).AddHours(12)
        _OperationKind = "C"
        _UserSignature = ""
        _OilName = ""
        _OilGroup = ""
        _OilDescription = ""
        _Quantity = 0
        _DeliveryPlace = ""
        _DelivererName = ""
        _Comments = ""
        _IsDeleted = False
        ' Marks the entry as unsaved. UpdateNew does not consult this flag; it decides by querying
        ' the table for the stamp.
        _IsNew = True
    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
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
#End Region
End Class
