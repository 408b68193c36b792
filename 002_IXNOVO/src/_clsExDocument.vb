''' <summary>
''' Holds one record of the Documents table in memory and moves it to and from a SQL Server database
''' given by a connection string, keyed by the ItemStamp text. A constructor either starts a new
''' record under a fresh GUID or loads the row whose ItemStamp matches. UpdateNew, UpdateEdit and
''' UpdateDelete then write that state back, each first selecting the row by ItemStamp to check
''' whether it exists. Each of the three records its outcome on the shared ExportLogger
''' (Synchronized, SyncError, SyncFileName, then UpdateEditEntry(False)) and returns either the
''' affected row count or a negative code. The Update methods open and close their own connection,
''' so no database resource stays open between calls.
''' </summary>
Public Class _clsExDocument
    Implements IDisposable

    Private _ExportLoggerItemStamp As String
    Private _ItemStamp As String
    Private _GenerationDateTime As Date
    Private _VersionNumber As String
    Private _VersionDate As Date
    Private _VersionMatrix As String
    Private _DocumentName As String
    Private _DocumentDescription As String
    Private _DocumentGroup As String
    Private _DocumentGroupPrefix As String
    Private _Location As String
    Private _Incharged As String
    Private _KeyWords As String
    Private _ModifiedBy As String
    Private _ModifiedDateTime As Date
    Private _IsExpiryDate As Boolean
    Private _ExpiryDate As Date
    Private _IsUrgent As Boolean
    Private _IsDeleted As Boolean
    Private _ReferenceNumber As String
    ''' <summary>
    ''' None of the SQL statements in this class reads or writes this value. It lives only in
    ''' memory, and when the loading constructor finds a row it is not assigned at all.
    ''' </summary>
    Private _LatestVersionItemStamp As String
    Private _IsActiveInDateRange As Boolean
    Private _ActiveFromDate As Date
    Private _ActiveToDate As Date

    ''' <summary>
    ''' Every database method tests this against "" before doing any work. In Visual Basic, Nothing
    ''' compares equal to "", so a Nothing value takes the same -4 path as an empty string.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Created in each constructor with the same ExportLoggerItemStamp and connection string that
    ''' were passed in. Each Update method sets Synchronized, SyncError and SyncFileName on it and
    ''' then calls UpdateEditEntry(False), so the logger reflects the most recent database call.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Setting this only changes the stored text. ExportLogger keeps the object built in the
    ''' constructor, and that object is not rebuilt or told about the new value.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property GenerationDateTime As Date
        Get
            Return _GenerationDateTime
        End Get
        Set(value As Date)
            _GenerationDateTime = value
        End Set
    End Property

    Public Property VersionNumber As String
        Get
            Return _VersionNumber
        End Get
        Set(value As String)
            _VersionNumber = value
        End Set
    End Property

    Public Property VersionDate As Date
        Get
            Return _VersionDate
        End Get
        Set(value As Date)
            _VersionDate = value
        End Set
    End Property

    Public Property VersionMatrix As String
        Get
            Return _VersionMatrix
        End Get
        Set(value As String)
            _VersionMatrix = value
        End Set
    End Property

    Public Property DocumentName As String
        Get
            Return _DocumentName
        End Get
        Set(value As String)
            _DocumentName = value
        End Set
    End Property

    Public Property DocumentDescription As String
        Get
            Return _DocumentDescription
        End Get
        Set(value As String)
            _DocumentDescription = value
        End Set
    End Property

    Public Property DocumentGroup As String
        Get
            Return _DocumentGroup
        End Get
        Set(value As String)
            _DocumentGroup = value
        End Set
    End Property

    Public Property DocumentGroupPrefix As String
        Get
            Return _DocumentGroupPrefix
        End Get
        Set(value As String)
            _DocumentGroupPrefix = value
        End Set
    End Property

    Public Property Location As String
        Get
            Return _Location
        End Get
        Set(value As String)
            _Location = value
        End Set
    End Property

    Public Property Incharged As String
        Get
            Return _Incharged
        End Get
        Set(value As String)
            _Incharged = value
        End Set
    End Property

    Public Property KeyWords As String
        Get
            Return _KeyWords
        End Get
        Set(value As String)
            _KeyWords = value
        End Set
    End Property

    Public Property ModifiedBy As String
        Get
            Return _ModifiedBy
        End Get
        Set(value As String)
            _ModifiedBy = value
        End Set
    End Property

    Public Property ModifiedDateTime As Date
        Get
            Return _ModifiedDateTime
        End Get
        Set(value As Date)
            _ModifiedDateTime = value
        End Set
    End Property

    Public Property IsExpiryDate As Boolean
        Get
            Return _IsExpiryDate
        End Get
        Set(value As Boolean)
            _IsExpiryDate = value
        End Set
    End Property

    Public Property ExpiryDate As Date
        Get
            Return _ExpiryDate
        End Get
        Set(value As Date)
            _ExpiryDate = value
        End Set
    End Property

    Public Property IsUrgent As Boolean
        Get
            Return _IsUrgent
        End Get
        Set(value As Boolean)
            _IsUrgent = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property ReferenceNumber As String
        Get
            Return _ReferenceNumber
        End Get
        Set(value As String)
            _ReferenceNumber = value
        End Set
    End Property

    Public Property LatestVersionItemStamp As String
        Get
            Return _LatestVersionItemStamp
        End Get
        Set(value As String)
            _LatestVersionItemStamp = value
        End Set
    End Property

    Public Property IsActiveInDateRange As Boolean
        Get
            Return _IsActiveInDateRange
        End Get
        Set(value As Boolean)
            _IsActiveInDateRange = value
        End Set
    End Property

    Public Property ActiveFromDate As Date
        Get
            Return _ActiveFromDate
        End Get
        Set(value As Date)
            _ActiveFromDate = value
        End Set
    End Property

    Public Property ActiveToDate As Date
        Get
            Return _ActiveToDate
        End Get
        Set(value As Date)
            _ActiveToDate = value
        End Set
    End Property

    ''' <summary>
    ''' The Update methods read this property on every call, so setting it after construction
    ''' changes the database they use. ExportLogger received its own copy of the string in the
    ''' constructor and is not updated here.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new, unsaved record without touching the database. Its key is a fresh GUID, its
    ''' string fields are empty and its dates are now or today. Calling UpdateNew afterwards is what
    ''' inserts the row.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' This GUID string is the only key the SELECT, INSERT, UPDATE and delete statements use.
        ' Two objects therefore refer to the same row only if their ItemStamp strings match
        ' exactly.
        _ItemStamp = Guid.NewGuid.ToString()
        _GenerationDateTime = Date.Now
        ' Unlike the three-argument constructor, this one leaves VersionNumber and VersionMatrix
        ' empty instead of using "Ver. 01" and "Ver. **". A record started here and inserted
        ' without setting them is stored with empty version text.
        _VersionNumber = ""
        _VersionDate = Date.Now
        _VersionMatrix = ""
        _DocumentName = ""
        _DocumentDescription = ""
        _DocumentGroup = ""
        _DocumentGroupPrefix = ""
        _Location = ""
        _Incharged = ""
        _KeyWords = ""
        _ModifiedBy = ""
        _ModifiedDateTime = Date.Now
        _IsExpiryDate = False
        _ExpiryDate = Date.Today
        _IsUrgent = False
        _IsDeleted = False
        _ReferenceNumber = ""
        _LatestVersionItemStamp = ""
        _IsActiveInDateRange = False
        _ActiveFromDate = Date.Today
        _ActiveToDate = Date.Today
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Loads an existing record when ItemStamp is not empty, or starts a new one when it is. There
    ''' are four outcomes. An empty stamp gives a new record under a GUID. A stamp with an empty
    ''' connection string sets only the stamp, the logger stamp and the connection string. A stamp
    ''' with no matching row gives defaults under the given stamp. A matching row copies its columns
    ''' into the fields.
    ''' </summary>
    Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)

        ' The logger is created before any branch, so it exists even when the load is skipped or
        ' fails. The Update methods depend on it being there.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Nothing compares equal to "" here, so a Nothing stamp also falls through to the branch
        ' that generates a GUID.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' When the connection string is empty, every field except the two stamps and the
            ' connection string keeps its type default. Strings are Nothing, dates are
            ' Date.MinValue and flags are False, rather than the "Ver. 01"-style defaults used by
            ' the other branches.
            If ConnectionString <> "" Then
                Dim VesselDBString As String = _ConnectionString
                Dim VesselDBConnection As New SqlClient.SqlConnection(VesselDBString)
                ' Uses SELECT *, and the reader below looks up every column by name. If any named
                ' column is missing from Documents, the lookup throws, the Catch shows the
                ' message, and the fields read before that point keep their values.
                Dim VesselDBSelectString As String = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"
                Dim VesselDBSelectCommand As New SqlClient.SqlCommand(VesselDBSelectString, VesselDBConnection)
                ' The stamp goes in as a parameter instead of being joined into the SQL text, so
                ' quotes or other characters in it cannot change the statement.
                VesselDBSelectCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    VesselDBConnection.Open()
                    Dim VesselDBDataReader As SqlClient.SqlDataReader = VesselDBSelectCommand.ExecuteReader()
                    ' Only the first matching row is read. If several rows share this ItemStamp,
                    ' the rest are ignored.
                    If VesselDBDataReader.Read() Then
                        ' Each column gets the same pattern: a database NULL is replaced by a
                        ' fixed default, and anything else is converted to the field's type. For
                        ' example, a row with VersionNumber NULL and VersionMatrix "Ver. 03" loads
                        ' as VersionNumber "Ver. 01" and VersionMatrix "Ver. 03".
                        If VesselDBDataReader("GenerationDateTime") Is DBNull.Value Then
                            _GenerationDateTime = Date.Now
                        Else
                            _GenerationDateTime = CType(VesselDBDataReader("GenerationDateTime"), Date)
                        End If
                        ' "Ver. 01" here and "Ver. **" for VersionMatrix match the defaults in the
                        ' branches for a missing row and an empty stamp. A record read with NULL
                        ' versions therefore looks the same as a new record from this constructor.
                        If VesselDBDataReader("VersionNumber") Is DBNull.Value Then
                            _VersionNumber = "Ver. 01"
                        Else
                            _VersionNumber = VesselDBDataReader("VersionNumber").ToString
                        End If
                        If VesselDBDataReader("VersionDate") Is DBNull.Value Then
                            _VersionDate = Date.Today
                        Else
                            _VersionDate = CType(VesselDBDataReader("VersionDate"), Date)
                        End If
                        If VesselDBDataReader("VersionMatrix") Is DBNull.Value Then
                            _VersionMatrix = "Ver. **"
                        Else
                            _VersionMatrix = VesselDBDataReader("VersionMatrix").ToString
                        End If
                        If VesselDBDataReader("DocumentName") Is DBNull.Value Then
                            _DocumentName = ""
                        Else
                            _DocumentName = VesselDBDataReader("DocumentName").ToString
                        End If
                        If VesselDBDataReader("DocumentDescription") Is DBNull.Value Then
                            _DocumentDescription = ""
                        Else
                            _DocumentDescription = VesselDBDataReader("DocumentDescription").ToString
                        End If
                        If VesselDBDataReader("DocumentGroup") Is DBNull.Value Then
                            _DocumentGroup = ""
                        Else
                            _DocumentGroup = VesselDBDataReader("DocumentGroup").ToString
                        End If
                        If VesselDBDataReader("DocumentGroupPrefix") Is DBNull.Value Then
                            _DocumentGroupPrefix = ""
                        Else
                            _DocumentGroupPrefix = VesselDBDataReader("DocumentGroupPrefix").ToString
                        End If
                        If VesselDBDataReader("Location") Is DBNull.Value Then
                            _Location = ""
                        Else
                            _Location = VesselDBDataReader("Location").ToString
                        End If
                        If VesselDBDataReader("Incharged") Is DBNull.Value Then
                            _Incharged = ""
                        Else
                            _Incharged = VesselDBDataReader("Incharged").ToString
                        End If
                        If VesselDBDataReader("KeyWords") Is DBNull.Value Then
                            _KeyWords = ""
                        Else
                            _KeyWords = VesselDBDataReader("KeyWords").ToString
                        End If
                        If VesselDBDataReader("ModifiedBy") Is DBNull.Value Then
                            _ModifiedBy = ""
                        Else
                            _ModifiedBy = VesselDBDataReader("ModifiedBy").ToString
                        End If
                        If VesselDBDataReader("ModifiedDateTime") Is DBNull.Value Then
                            _ModifiedDateTime = Date.Now
                        Else
                            _ModifiedDateTime = CType(VesselDBDataReader("ModifiedDateTime"), Date)
                        End If
                        If VesselDBDataReader("IsExpiryDate") Is DBNull.Value Then
                            _IsExpiryDate = False
                        Else
                            ' CType needs the column value to convert to Boolean. A SQL bit
                            ' arrives as a Boolean, and a value that cannot be converted throws,
                            ' which ends the load at this column.
                            _IsExpiryDate = CType(VesselDBDataReader("IsExpiryDate"), Boolean)
                        End If
                        ' A NULL ExpiryDate falls back to Date.Now, which includes the time of
                        ' day. The other date defaults in this constructor use Date.Today, which
                        ' is midnight.
                        If VesselDBDataReader("ExpiryDate") Is DBNull.Value Then
                            _ExpiryDate = Date.Now
                        Else
                            _ExpiryDate = CType(VesselDBDataReader("ExpiryDate"), Date)
                        End If
                        If VesselDBDataReader("IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = CType(VesselDBDataReader("IsUrgent"), Boolean)
                        End If
                        If VesselDBDataReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CType(VesselDBDataReader("IsDeleted"), Boolean)
                        End If
                        If VesselDBDataReader("ReferenceNumber") Is DBNull.Value Then
                            _ReferenceNumber = ""
                        Else
                            _ReferenceNumber = VesselDBDataReader("ReferenceNumber").ToString
                        End If
                        If VesselDBDataReader("IsActiveInDateRange") Is DBNull.Value Then
                            _IsActiveInDateRange = False
                        Else
                            _IsActiveInDateRange = CType(VesselDBDataReader("IsActiveInDateRange"), Boolean)
                        End If
                        If VesselDBDataReader("ActiveFromDate") Is DBNull.Value Then
                            _ActiveFromDate = Date.Today
                        Else
                            _ActiveFromDate = CType(VesselDBDataReader("ActiveFromDate"), Date)
                        End If
                        If VesselDBDataReader("ActiveToDate") Is DBNull.Value Then
                            _ActiveToDate = Date.Today
                        Else
                            _ActiveToDate = CType(VesselDBDataReader("ActiveToDate"), Date)
                        End If
                    Else
                        ' No row has this stamp, so the object takes new-record defaults but keeps
                        ' the given ItemStamp. A later UpdateNew then inserts the row under that
                        ' same stamp instead of under a GUID.
                        _GenerationDateTime = Date.Now
                        _VersionNumber = "Ver. 01"
                        _VersionDate = Date.Today
                        _VersionMatrix = "Ver. **"
                        _DocumentName = ""
                        _DocumentDescription = ""
                        _DocumentGroup = ""
                        _DocumentGroupPrefix = ""
                        _Location = ""
                        _Incharged = ""
                        _KeyWords = ""
                        _ModifiedBy = ""
                        _ModifiedDateTime = Date.Now
                        _IsExpiryDate = False
                        _ExpiryDate = Date.Today
                        _IsUrgent = False
                        _IsDeleted = False
                        _ReferenceNumber = ""
                        _LatestVersionItemStamp = ""
                        _IsActiveInDateRange = False
                        _ActiveFromDate = Date.Today
                        _ActiveToDate = Date.Today
                        _ConnectionString = VesselConnectionString
                    End If
                    ' The connection is closed on every path, which also releases the reader. When
                    ' an exception occurs, the message box is the only result and the fields keep
                    ' whatever was read before the failure.
                    VesselDBDataReader.Close()
                    VesselDBConnection.Close()
                Catch ex As Exception
                    ' The error is only shown to the user and is not passed to the caller or to
                    ' ExportLogger. Code that constructs the object cannot tell a failed load from
                    ' a successful one.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDocument_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    VesselDBConnection.Close()
                End Try

            End If

        Else
            ' Matches the new-record state of the two-argument constructor, except that the
            ' version fields get "Ver. 01" and "Ver. **" instead of "".
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString()
            _GenerationDateTime = Date.Now
            _VersionNumber = "Ver. 01"
            _VersionDate = Date.Today
            _VersionMatrix = "Ver. **"
            _DocumentName = ""
            _DocumentDescription = ""
            _DocumentGroup = ""
            _DocumentGroupPrefix = ""
            _Location = ""
            _Incharged = ""
            _KeyWords = ""
            _ModifiedBy = ""
            _ModifiedDateTime = Date.Now
            _IsExpiryDate = False
            _ExpiryDate = Date.Today
            _IsUrgent = False
            _IsDeleted = False
            _ReferenceNumber = ""
            _LatestVersionItemStamp = ""
            _IsActiveInDateRange = False
            _ActiveFromDate = Date.Today
            _ActiveToDate = Date.Today
            _ConnectionString = VesselConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Inserts this object as a new row, but only if no row with the same ItemStamp exists yet. It
    ''' returns the number of rows ExecuteNonQuery reports, which is 1 for a single-row insert. It
    ''' returns -1 when the row already exists and -4 when there is no connection string. After an
    ''' exception the function value is never assigned, so the caller receives 0.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer
        ' This is the -4 check, made before any connection object is created.
        If ConnectionString <> "" Then
            Dim VesselDBString As String = ConnectionString
            Dim VesselDBConnection As New SqlClient.SqlConnection(VesselDBString)
            Dim VesselDBSelectString As String
            Dim VesselDBSelectCommand As SqlClient.SqlCommand

            VesselDBSelectString = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"
            VesselDBSelectCommand = New SqlClient.SqlCommand(VesselDBSelectString, VesselDBConnection)
            VesselDBSelectCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Dim VesselDBInsertString As String
                Dim VesselDBInsertCommand As SqlClient.SqlCommand
                Dim ResultNumber As Integer
                VesselDBConnection.Open()
                Dim VesselDBDataReader As SqlClient.SqlDataReader = VesselDBSelectCommand.ExecuteReader()
                ' The existence check and the insert are separate commands on the same connection.
                ' For example, calling UpdateNew twice on one object inserts on the first call,
                ' and the second call finds the row and returns -1.
                If VesselDBDataReader.Read() = False Then
                    ' The reader must be closed before the insert runs, because a SqlConnection
                    ' allows only one open reader at a time unless multiple active result sets are
                    ' turned on.
                    VesselDBDataReader.Close()
                    ' The VALUES list has no column names, so its 22 parameters must match the
                    ' Documents columns in count and order. LatestVersionItemStamp is not among
                    ' them. Adding, removing or reordering a table column breaks this insert or
                    ' fills the wrong columns.
                    VesselDBInsertString = "INSERT INTO Documents VALUES (@ItemStamp, @GenerationDateTime, @VersionNumber, @VersionDate, @VersionMatrix, @DocumentName, @DocumentDescription, @DocumentGroup, @DocumentGroupPrefix, @Location, @Incharged, @KeyWords, @ModifiedBy, @ModifiedDateTime, @IsExpiryDate, @ExpiryDate, @IsUrgent, @IsDeleted, @ReferenceNumber, @IsActiveInDateRange, @ActiveFromDate, @ActiveToDate)"
                    VesselDBInsertCommand = New SqlClient.SqlCommand(VesselDBInsertString, VesselDBConnection)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselDBInsertCommand.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    VesselDBInsertCommand.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    VesselDBInsertCommand.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    VesselDBInsertCommand.Parameters.AddWithValue("@VersionMatrix", _VersionMatrix)
                    VesselDBInsertCommand.Parameters.AddWithValue("@DocumentName", _DocumentName)
                    VesselDBInsertCommand.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    VesselDBInsertCommand.Parameters.AddWithValue("@DocumentGroup", _DocumentGroup)
                    VesselDBInsertCommand.Parameters.AddWithValue("@DocumentGroupPrefix", _DocumentGroupPrefix)
                    VesselDBInsertCommand.Parameters.AddWithValue("@Location", _Location)
                    VesselDBInsertCommand.Parameters.AddWithValue("@Incharged", _Incharged)
                    VesselDBInsertCommand.Parameters.AddWithValue("@KeyWords", _KeyWords)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ModifiedBy", _ModifiedBy)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ModifiedDateTime", _ModifiedDateTime)
                    VesselDBInsertCommand.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)
                    VesselDBInsertCommand.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    VesselDBInsertCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ReferenceNumber", _ReferenceNumber)
                    VesselDBInsertCommand.Parameters.AddWithValue("@IsActiveInDateRange", _IsActiveInDateRange)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ActiveFromDate", _ActiveFromDate)
                    VesselDBInsertCommand.Parameters.AddWithValue("@ActiveToDate", _ActiveToDate)
                    ' ExecuteNonQuery returns the affected row count. That count becomes the
                    ' function value only if the logger calls that follow complete without
                    ' throwing.
                    ResultNumber = VesselDBInsertCommand.ExecuteNonQuery()
                    VesselDBConnection.Close()

                    ' The logger is updated after the connection is closed, so a failure inside
                    ' UpdateEditEntry lands in the Catch below. The Catch then records "Err" for a
                    ' row that was already inserted.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateNew = ResultNumber
                Else
                    ' Both the reader and the connection are closed before the early Exit
                    ' Function. The Finally still runs afterwards, and closing a SqlConnection
                    ' that is already closed does not throw.
                    VesselDBDataReader.Close()
                    VesselDBConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' -1 here means the row already existed. SyncError carries the same -1, so the
                    ' stored error code and the return value agree.
                    UpdateNew = -1
                    Exit Function
                End If
            Catch ex As Exception
                ' SyncError receives the exception text here, whereas the other error paths assign
                ' a number.
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDocument_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VesselDBConnection.Close()
            End Try
        Else
            ' Without a connection string nothing is read or written. The logger still records the
            ' attempt with code -4 under the given SyncFileName.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateNew = -4
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Overwrites the row that has this object's ItemStamp with the in-memory field values. It
    ''' returns the affected row count, -2 when no such row exists, -4 when there is no connection
    ''' string, and 0 after an exception, because the function value is never assigned on that path.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim VesselDBString As String = ConnectionString
            Dim VesselDBConnection As New SqlClient.SqlConnection(VesselDBString)
            Dim VesselDBSelectString As String
            Dim VesselDBSelectCommand As SqlClient.SqlCommand

            VesselDBSelectString = "SELECT * FROM Documents WHERE ItemStamp = @ItemStamp"
            VesselDBSelectCommand = New SqlClient.SqlCommand(VesselDBSelectString, VesselDBConnection)
            VesselDBSelectCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Dim VesselDBUpdateString As String
                Dim VesselDBUpdateCommand As SqlClient.SqlCommand
                Dim ResultNumber As Integer
                VesselDBConnection.Open()
                Dim VesselDBDataReader As SqlClient.SqlDataReader = VesselDBSelectCommand.ExecuteReader()
                ' The row must exist before the UPDATE runs. This is the reverse of UpdateNew's
                ' check, so each method only acts in the state the other one does not.
                If VesselDBDataReader.Read Then
                    VesselDBDataReader.Close()
                    ' Every listed column is overwritten with the current field values, and
                    ' ItemStamp is set to the same value it is matched on. IsDeleted is not among
                    ' the SET columns, so the stored deleted flag stays as it was, and
                    ' LatestVersionItemStamp is not written either.
                    VesselDBUpdateString = "UPDATE Documents SET ItemStamp=@ItemStamp, GenerationDateTime=@GenerationDateTime, VersionNumber=@VersionNumber, VersionDate=@VersionDate, VersionMatrix=@VersionMatrix, DocumentName=@DocumentName, DocumentDescription=@DocumentDescription, DocumentGroup=@DocumentGroup, DocumentGroupPrefix=@DocumentGroupPrefix, Location=@Location, Incharged=@Incharged, KeyWords=@KeyWords, ModifiedBy=@ModifiedBy, ModifiedDateTime=@ModifiedDateTime, IsExpiryDate=@IsExpiryDate, ExpiryDate=@ExpiryDate, IsUrgent=@IsUrgent, ReferenceNumber=@ReferenceNumber, IsActiveInDateRange=@IsActiveInDateRange, ActiveFromDate=@ActiveFromDate, ActiveToDate=@ActiveToDate WHERE ItemStamp=@ItemStamp"
                    VesselDBUpdateCommand = New SqlClient.SqlCommand(VesselDBUpdateString, VesselDBConnection)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@VersionMatrix", _VersionMatrix)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@DocumentName", _DocumentName)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@DocumentGroup", _DocumentGroup)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@DocumentGroupPrefix", _DocumentGroupPrefix)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@Location", _Location)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@Incharged", _Incharged)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@KeyWords", _KeyWords)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ModifiedBy", _ModifiedBy)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ModifiedDateTime", _ModifiedDateTime)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ReferenceNumber", _ReferenceNumber)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@IsActiveInDateRange", _IsActiveInDateRange)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ActiveFromDate", _ActiveFromDate)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ActiveToDate", _ActiveToDate)
                    ' The WHERE clause matches every row with this ItemStamp. The count is
                    ' therefore greater than 1 if the table holds several rows with the same
                    ' stamp.
                    ResultNumber = VesselDBUpdateCommand.ExecuteNonQuery()
                    VesselDBConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateEdit = ResultNumber
                Else
                    VesselDBDataReader.Close()
                    VesselDBConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -2 marks a missing row during an edit. This keeps it apart from -1, a
                    ' duplicate on insert, and -3, a missing row on delete.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateEdit = -2
                    Exit Function
                End If
            Catch ex As Exception
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDocument_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                VesselDBConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateEdit = -4
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Marks the row as deleted by setting its IsDeleted column, leaving the row itself in the
    ''' table. It returns the affected row count, -3 when no row has this ItemStamp, -4 when there
    ''' is no connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer

        If ConnectionString <> "" Then

            Dim VesselDBString As String = ConnectionString
            Dim VesselDBConnection As New SqlClient.SqlConnection(VesselDBString)
            Dim VesselDBUpdateString As String
            Dim VesselDBUpdateCommand As SqlClient.SqlCommand

            Dim VesselDBSelectString As String
            Dim VesselDBSelectCommand As SqlClient.SqlCommand

            VesselDBSelectString = "SELECT * FROM Documents WHERE ItemStamp=@ItemStamp"
            VesselDBSelectCommand = New SqlClient.SqlCommand(VesselDBSelectString, VesselDBConnection)
            VesselDBSelectCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                VesselDBConnection.Open()
                Dim VesselDBDataReader As SqlClient.SqlDataReader = VesselDBSelectCommand.ExecuteReader()
                Dim ResultNumber As Integer
                ' The same existence check as UpdateEdit. Only a row that is actually present gets
                ' its flag changed.
                If VesselDBDataReader.Read = True Then
                    VesselDBDataReader.Close()
                    VesselDBUpdateString = "UPDATE Documents SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    VesselDBUpdateCommand = New SqlClient.SqlCommand(VesselDBUpdateString, VesselDBConnection)
                    ' The in-memory flag is set before it is bound as a parameter, so the object
                    ' and the stored row both say deleted. If the UPDATE then throws, the object
                    ' keeps True even though the row was not changed.
                    _IsDeleted = True
                    VesselDBUpdateCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    VesselDBUpdateCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ' Only IsDeleted is written. Other fields changed in memory are not saved by
                    ' this call; UpdateEdit is the method that writes them.
                    ResultNumber = VesselDBUpdateCommand.ExecuteNonQuery()
                    VesselDBConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateDelete = ResultNumber
                Else
                    VesselDBDataReader.Close()
                    VesselDBConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    UpdateDelete = -3
                    Exit Function
                End If
            Catch ex As Exception
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDocument_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The Finally closes the connection on each path, including the early Exit
                ' Function branches and the exception path.
                VesselDBConnection.Close()
            End Try

        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            UpdateDelete = -4
            Exit Function
        End If

    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call. The class owns no resource that lives beyond a single method,
    ''' because each database method opens and closes its own connection.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then

        End If
        disposedValue = True
    End Sub

    ''' <summary>
    ''' Dispose(True) only records that the object has been disposed. ExportLogger and the fields
    ''' stay usable afterwards, because no method checks disposedValue.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
