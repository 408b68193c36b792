' Keeps one task header from the TAHeaders table in memory and writes it back during a
' synchronization run, recording each outcome in an export logger. One constructor builds a fresh
' header for a vessel, with a new GUID stamp and the current user as owner and opener. The other
' constructor reads an existing row by its stamp. UpdateNew, UpdateEdit and UpdateDelete each look
' the stamp up first, then insert the row, update it fully or only flag it deleted, and store
' success or a negative error code in the logger before returning. SendMails loads the task's
' items and mails the recipients whose item type fits the current status, using the vessel's mail
' settings through funSendMail.
Imports DevExpress.XtraEditors

''' <summary>
''' Every database method opens and closes its own connection, so nothing stays open between calls,
''' and Dispose only marks the object as disposed.
''' </summary>
Public Class _clsExTAHeader
    Implements IDisposable

    'System
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Key of the row in TAHeaders. Every SELECT, INSERT and UPDATE here filters on it, so it must
    ''' not change once the row exists.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' Read from and written to the TAH_Clipping column, with "" standing for a database NULL.
    ''' </summary>
    Public Property Clipping As String
    ''' <summary>
    ''' Stored in the TaskNumber column. SendMails also passes it to clsTAItems to find the task's
    ''' items.
    ''' </summary>
    Public Property TANumber As String
    Public Property Count As Integer
    ''' <summary>
    ''' Selects the mail branch in SendMails. Only "In progress", "Full executed", "Returned" and
    ''' "Completed" send anything. New headers start as "Project".
    ''' </summary>
    Public Property Status As String
    ''' <summary>
    ''' Never loaded or saved by this class; the new constructor only sets it to "".
    ''' </summary>
    Public Property StatusPrevious As String
    Public Property Location As String
    ''' <summary>
    ''' Under status "Returned", value 1 mails the FRM items and value 2 mails the TOO items. Any
    ''' other value sends nothing for that status. Defaults to 1 when the column is NULL.
    ''' </summary>
    Public Property SequenceActual As Integer
    ''' <summary>
    ''' Not a column in TAHeaders: it is reset to 0 on every path and never written back.
    ''' </summary>
    Public Property SequencesTotal As Integer
    ''' <summary>
    ''' False only after the load constructor finds the row. The new constructor and a load that
    ''' finds no row or has no connection string leave it True.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' Only UpdateDelete writes this column. UpdateEdit leaves it out of its SET list, so editing a
    ''' header never changes its deleted state in the database.
    ''' </summary>
    Public Property IsDeleted As Boolean
    Public Property IsUrgent As Boolean
    Public Property IsPrivate As Boolean
    Public Property IsCompleted As Boolean
    ''' <summary>
    ''' Persisted. New headers use "0000", but a NULL column loads as "", so the two cases are not
    ''' the same value.
    ''' </summary>
    Public Property LayoutNo As String
    ''' <summary>
    ''' LayoutName and LayoutString are never read from or written to the database; every
    ''' constructor path sets them to "".
    ''' </summary>
    Public Property LayoutName As String
    Public Property LayoutString As String
    Public Property Title As String
    Public Property Description As String
    Public Property Comments As String
    Public Property Involved As String
    Public Property OwnerPosition As String
    ''' <summary>
    ''' Filled only by FixOwnerPositionDisplayed. Constructors leave it "", and SendMails puts it in
    ''' the "In progress" mail text.
    ''' </summary>
    Public Property OwnerPositionDisplayed As String
    Public Property OwnerSignature As String
    ''' <summary>
    ''' On every constructor path the opener fields take the current user, even when an existing row
    ''' is loaded. They are not saved to TAHeaders.
    ''' </summary>
    Public Property OpenerPosition As String
    Public Property OpenerSignature As String
    ''' <summary>
    ''' Missing or NULL dates fall back to Date.Today, so a loaded header cannot tell a real date
    ''' from a default.
    ''' </summary>
    Public Property DateCreated As Date
    Public Property DateDue As Date
    Public Property DateCompleted As Date
    ''' <summary>
    ''' Not a TAHeaders column and never saved.
    ''' </summary>
    Public Property EnclosersPath As String
    ''' <summary>
    ''' Target of every TAHeaders query. An empty value makes each Update method log SyncError -4
    ''' and return -4 without touching the database.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Source for the Positions lookup in FixOwnerPositionDisplayed, and also passed to clsTAItems.
    ''' The load constructor sets it to "", so that lookup reports "Not found" unless the property
    ''' is set first.
    ''' </summary>
    Public Property VesselsConnectionString As String 'Obsolete
    'Objects
    Public ExportLogger As clsExportLogger
    ''' <summary>
    ''' Empty until SendMails, which rebuilds it from the database on every call.
    ''' </summary>
    Public TAItems As clsTAItems
    ''' <summary>
    ''' Assigned only by the new constructor. SendMails and funSendMail read the vessel name and the
    ''' mail server, login, password and sender address from it, so a loaded header needs it set
    ''' before sending mail.
    ''' </summary>
    Public TAVessel As clsVessel
    'NEW Constructor
    Public Sub New(ByVal Vessel As clsVessel, ByVal ExportLoggerItemStamp As String, ByVal DatabaseConnectionString As String) 'NEW
        ' The new constructor assigns every backing field directly, so no property logic runs and
        ' every field starts with a known value.
        disposedValue = False
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)
        TAVessel = Vessel
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A new GUID string gives the header a stamp no existing row should share. UpdateNew
        ' refuses with -1 if a row already has it.
        _ItemStamp = Guid.NewGuid.ToString()
        _Clipping = ""
        _ConnectionString = DatabaseConnectionString
        ' Vessel is dereferenced here, so it must not be Nothing.
        _VesselsConnectionString = TAVessel.VesselsConnectionString
        _EnclosersPath = ""
        _Location = ""
        _Count = 0
        _TANumber = ""
        ' New headers start as "Project" at sequence 1 with no sequences counted, matching the
        ' defaults used when a load finds nothing.
        _Status = "Project"
        _StatusPrevious = ""
        _SequenceActual = 1
        _SequencesTotal = 0
        _IsNew = True
        _IsDeleted = False
        _IsUrgent = False
        _IsPrivate = False
        _IsCompleted = False
        ' Layout placeholder for a header with no layout chosen yet.
        _LayoutNo = "0000"
        _LayoutName = ""
        _LayoutString = ""
        _Title = ""
        _Description = ""
        _Comments = ""
        _Involved = ""
        ' Takes the first two characters of the login as the position prefix; for example, login
        ' "KPsmith" gives "KP". A login shorter than two characters makes Substring throw an
        ' ArgumentOutOfRangeException here.
        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OwnerPositionDisplayed = "" 'NEW
        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
        ' All three dates start as today; DateCompleted has no "not set" value of its own.
        _DateCreated = Date.Today
        _DateDue = Date.Today
        _DateCompleted = Date.Today
    End Sub
    'LOAD Constructor - loads exTA order from database
    'ItemStamp = TAH to load
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal DatabaseConnectionString As String) 'NEW
        ' Only the logger is always created. When ItemStamp is "", nothing else is assigned, so
        ' strings stay Nothing, numbers 0, flags False and dates Date.MinValue.
        disposedValue = False
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = ""
            ' With an empty connection string the header becomes a new-style default under the
            ' given stamp, without any query.
            If DatabaseConnectionString <> "" Then
                Dim ConnectionString = _ConnectionString
                Dim MySQLConnection As New SqlClient.SqlConnection(ConnectionString)
                Dim MySQLQuery = "SELECT * FROM TAHeaders WHERE ItemStamp = @ItemStamp"
                Dim MySQLCommand As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
                ' The stamp is sent as a parameter, not spliced into the SQL text.
                MySQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    MySQLConnection.Open()
                    Dim MySQLReader = MySQLCommand.ExecuteReader
                    ' Only the first matching row is read, and the reader moves no further.
                    If MySQLReader.Read Then
                        _EnclosersPath = EnclosersPath
                        ' Each column follows the same pattern: DBNull maps to a fixed default,
                        ' and any other value is taken as stored.
                        If MySQLReader("TAH_Clipping") Is System.DBNull.Value Then
                            _Clipping = ""
                        Else
                            _Clipping = MySQLReader("TAH_Clipping").ToString
                        End If
                        If MySQLReader("TaskNumber") Is System.DBNull.Value Then
                            ' Placeholder task number used when the row has no TaskNumber. The
                            ' no-row and no-connection branches use it as well.
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = MySQLReader("TaskNumber").ToString
                        End If
                        If MySQLReader("Count") Is System.DBNull.Value Then
                            _Count = 0
                        Else
                            ' Assigned from an Object through implicit conversion, so the column
                            ' must hold a value convertible to Integer or the load fails into the
                            ' Catch below.
                            _Count = MySQLReader("Count")
                        End If
                        If MySQLReader("Status") Is System.DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = MySQLReader("Status").ToString
                        End If
                        If MySQLReader("Location") Is System.DBNull.Value Then
                            _Location = ""
                        Else
                            _Location = MySQLReader("Location").ToString
                        End If
                        If MySQLReader("SequenceActual") Is System.DBNull.Value Then
                            _SequenceActual = 1
                        Else
                            _SequenceActual = MySQLReader("SequenceActual")
                        End If
                        ' Reset rather than read, because TAHeaders has no column for it.
                        _SequencesTotal = 0
                        _IsNew = False
                        If MySQLReader("IsDeleted") Is System.DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' A value that cannot be converted to Boolean throws and ends the load
                            ' in the Catch; any fields not yet read keep their defaults.
                            _IsDeleted = MySQLReader("IsDeleted")
                        End If
                        If MySQLReader("IsUrgent") Is System.DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = MySQLReader("IsUrgent")
                        End If
                        If MySQLReader("IsPrivate") Is System.DBNull.Value Then
                            _IsPrivate = False
                        Else
                            _IsPrivate = MySQLReader("IsPrivate")
                        End If
                        If MySQLReader("IsCompleted") Is System.DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = MySQLReader("IsCompleted")
                        End If
                        If MySQLReader("LayoutNo") Is System.DBNull.Value Then
                            _LayoutNo = ""
                        Else
                            _LayoutNo = MySQLReader("LayoutNo").ToString
                        End If
                        _LayoutName = ""
                        _LayoutString = ""
                        If MySQLReader("Title") Is System.DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = MySQLReader("Title").ToString
                        End If
                        If MySQLReader("Description") Is System.DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = MySQLReader("Description").ToString
                        End If
                        If MySQLReader("Comments") Is System.DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = MySQLReader("Comments").ToString
                        End If
                        If MySQLReader("Involved") Is System.DBNull.Value Then
                            _Involved = ""
                        Else
                            _Involved = MySQLReader("Involved").ToString
                        End If
                        If MySQLReader("OwnerPosition") Is System.DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = MySQLReader("OwnerPosition").ToString
                        End If
                        _OwnerPositionDisplayed = "" 'NEW
                        If MySQLReader("OwnerSignature") Is System.DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = MySQLReader("OwnerSignature").ToString
                        End If
                        ' The opener is the user doing the load, not whoever opened the task
                        ' before.
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        If MySQLReader("DateCreated") Is System.DBNull.Value Then
                            _DateCreated = Date.Today
                        Else
                            ' Dates are converted implicitly from the reader value, like the other
                            ' typed columns.
                            _DateCreated = MySQLReader("DateCreated")
                        End If
                        If MySQLReader("DateDue") Is System.DBNull.Value Then
                            _DateDue = Date.Today
                        Else
                            _DateDue = MySQLReader("DateDue")
                        End If
                        If MySQLReader("DateCompleted") Is System.DBNull.Value Then
                            _DateCompleted = Date.Today
                        Else
                            _DateCompleted = MySQLReader("DateCompleted")
                        End If
                    Else
                        _EnclosersPath = EnclosersPath
                        _Clipping = ""
                        _Count = 0
                        _TANumber = "ERRO00-TA-0000"
                        _Status = "Project"
                        _SequenceActual = 1
                        _SequencesTotal = 0
                        _Location = Location
                        _IsNew = True
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsPrivate = False
                        _IsCompleted = False
                        _LayoutNo = "0000"
                        _LayoutName = ""
                        _LayoutString = ""
                        _Title = ""
                        _Description = ""
                        _Comments = ""
                        _Involved = ""
                        ' Same two-character login prefix rule as the new constructor, with the
                        ' same length precondition.
                        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OwnerPositionDisplayed = "" 'NEW
                        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        _DateCreated = Date.Today
                        _DateDue = Date.Today
                        _DateCompleted = Date.Today
                    End If
                    ' The reader is closed before the connection so the connection can close
                    ' cleanly.
                    MySQLReader.Close()
                    MySQLConnection.Close()
                Catch ex As Exception
                    ' Errors only show a message box. The object is still built, and fields read
                    ' before the failure keep their values while the rest stay at type defaults.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExTAHeader_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' SqlConnection.Close may be called on a connection that is already closed, so
                    ' this second close in Finally is harmless on the success path.
                    MySQLConnection.Close()
                End Try
            Else
                ' Same defaults as the no-row branch, used when there is no connection string to
                ' query with.
                _EnclosersPath = EnclosersPath
                _Clipping = ""
                _Count = 0
                _TANumber = "ERRO00-TA-0000"
                _Status = "Project"
                _SequenceActual = 1
                _SequencesTotal = 0
                _Location = Location
                _IsNew = True
                _IsDeleted = False
                _IsUrgent = False
                _IsPrivate = False
                _IsCompleted = False
                _LayoutNo = "0000"
                _LayoutName = ""
                _LayoutString = ""
                _Title = ""
                _Description = ""
                _Comments = ""
                _Involved = ""
                _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                _OwnerPositionDisplayed = "" 'NEW
                _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                _DateCreated = Date.Today
                _DateDue = Date.Today
                _DateCompleted = Date.Today
            End If
        End If
    End Sub
    'Fixs OwnerPositionDisplayed
    Public Sub FixOwnerPositionDisplayed(ByVal nOwnerPositionPrefix As String)
        If nOwnerPositionPrefix <> "" Then
            ' Without a vessel connection string no lookup is possible, so the name becomes "Not
            ' found".
            If VesselsConnectionString <> "" Then
                Dim ConnectionString = VesselsConnectionString
                Dim MySQLConnection As New SqlClient.SqlConnection(ConnectionString)
                Dim MySQLQuery = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                Dim MySQLCommand As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
                MySQLCommand.Parameters.AddWithValue("@Prefix", nOwnerPositionPrefix)
                Try
                    MySQLConnection.Open()
                    Dim MySQLReader = MySQLCommand.ExecuteReader
                    If MySQLReader.Read Then
                        ' A matching row with a NULL display name counts as not found.
                        If MySQLReader("PositionPolish") Is System.DBNull.Value Then
                            _OwnerPositionDisplayed = "Not found"
                        Else
                            _OwnerPositionDisplayed = MySQLReader("PositionPolish").ToString
                        End If
                    Else
                        ' The built-in fallback applies only when no Positions row exists for
                        ' "AD".
                        If nOwnerPositionPrefix = "AD" Then
                            _OwnerPositionDisplayed = "Administrator"
                        Else
                            _OwnerPositionDisplayed = "Not found"
                        End If
                    End If
                    MySQLReader.Close()
                    MySQLConnection.Close()
                Catch ex As Exception
                    ' On a query error the previous display value is kept, and only the message
                    ' box reports the problem.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    MySQLConnection.Close()
                End Try
            Else
                _OwnerPositionDisplayed = "Not found"
                Exit Sub
            End If
        Else
            ' An empty prefix skips the database and reports "Not found".
            _OwnerPositionDisplayed = "Not found"
        End If
    End Sub
    'Insert/Update new
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer 'NEW
        If ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString
            Dim MySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim MySQLQuery = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            Dim MySQLCommand As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MySQLConnection.Open()
                Dim MySQLReader = MySQLCommand.ExecuteReader
                ' The existence check and the insert run as separate commands on the same open
                ' connection, which is why the first reader must be closed before the second
                ' command runs.
                If Not MySQLReader.Read Then
                    MySQLReader.Close()
                    ' The VALUES list has no column names, so its 21 parameters must match the
                    ' table's column order exactly. LayoutName, LayoutString, SequencesTotal,
                    ' StatusPrevious, the opener fields and OwnerPositionDisplayed are not stored.
                    MySQLQuery = "INSERT INTO TAHeaders VALUES (@ItemStamp, @TaskNumber, @Count, @Status, @Location, @SequenceActual, @IsDeleted, @IsUrgent, @IsPrivate, @IsCompleted, @LayoutNo, @Title, @Description, @Comments, @Involved, @OwnerPosition, @OwnerSignature, @DateCreated, @DateDue, @DateCompleted, @TAH_Clipping)"
                    Dim MySQLCommand2 As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
                    MySQLCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySQLCommand2.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    MySQLCommand2.Parameters.AddWithValue("@Count", _Count)
                    MySQLCommand2.Parameters.AddWithValue("@Status", _Status)
                    MySQLCommand2.Parameters.AddWithValue("@Location", _Location)
                    MySQLCommand2.Parameters.AddWithValue("@SequenceActual", _SequenceActual)
                    MySQLCommand2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    MySQLCommand2.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    MySQLCommand2.Parameters.AddWithValue("@IsPrivate", _IsPrivate)
                    MySQLCommand2.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    MySQLCommand2.Parameters.AddWithValue("@LayoutNo", _LayoutNo)
                    MySQLCommand2.Parameters.AddWithValue("@Title", _Title)
                    MySQLCommand2.Parameters.AddWithValue("@Description", _Description)
                    MySQLCommand2.Parameters.AddWithValue("@Comments", _Comments)
                    MySQLCommand2.Parameters.AddWithValue("@Involved", _Involved)
                    MySQLCommand2.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    MySQLCommand2.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    MySQLCommand2.Parameters.AddWithValue("@DateCreated", _DateCreated)
                    MySQLCommand2.Parameters.AddWithValue("@DateDue", _DateDue)
                    MySQLCommand2.Parameters.AddWithValue("@DateCompleted", _DateCompleted)
                    MySQLCommand2.Parameters.AddWithValue("@TAH_Clipping", _Clipping)
                    ' ExecuteNonQuery returns the number of rows inserted, which becomes the
                    ' method's result.
                    Dim TAHUpdate = MySQLCommand2.ExecuteNonQuery()
                    MySQLConnection.Close()
                    ' "Y" marks this sync file entry as applied. UpdateEditEntry then persists the
                    ' logger state.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return TAHUpdate
                Else
                    MySQLReader.Close()
                    MySQLConnection.Close()
                    ' An already-existing stamp is treated as an error (-1) and leaves the stored
                    ' row untouched.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAHeader_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MySQLConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    'Update edited
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString
            Dim MySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim MySQLQuery = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            Dim MySQLCommand As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MySQLConnection.Open()
                Dim MySQLReader = MySQLCommand.ExecuteReader
                If MySQLReader.Read Then
                    MySQLReader.Close()
                    ' ItemStamp is set to its own value, so the key cannot change. Leaving
                    ' IsDeleted out of the SET list means editing cannot restore or delete a row.
                    MySQLQuery = "UPDATE TAHeaders " &
                                               "SET " &
                                               "ItemStamp=@ItemStamp, TaskNumber=@TaskNumber, Count=@Count, Status=@Status, Location=@Location, SequenceActual=@SequenceActual, IsUrgent=@IsUrgent, IsPrivate=@IsPrivate, " &
                                               "IsCompleted=@IsCompleted, LayoutNo=@LayoutNo, Title=@Title, Description=@Description, Comments=@Comments, Involved=@Involved, OwnerPosition=@OwnerPosition, OwnerSignature=@OwnerSignature, " &
                                               "DateCreated=@DateCreated, DateDue=@DateDue, DateCompleted=@DateCompleted, TAH_Clipping=@TAH_Clipping " &
                                               "WHERE ItemStamp=@ItemStamp"
                    Dim MySQLCommand2 As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
                    MySQLCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySQLCommand2.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    MySQLCommand2.Parameters.AddWithValue("@Count", _Count)
                    MySQLCommand2.Parameters.AddWithValue("@Status", _Status)
                    MySQLCommand2.Parameters.AddWithValue("@Location", _Location)
                    MySQLCommand2.Parameters.AddWithValue("@SequenceActual", _SequenceActual)
                    MySQLCommand2.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    MySQLCommand2.Parameters.AddWithValue("@IsPrivate", _IsPrivate)
                    MySQLCommand2.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    MySQLCommand2.Parameters.AddWithValue("@LayoutNo", _LayoutNo)
                    MySQLCommand2.Parameters.AddWithValue("@Title", _Title)
                    MySQLCommand2.Parameters.AddWithValue("@Description", _Description)
                    MySQLCommand2.Parameters.AddWithValue("@Comments", _Comments)
                    MySQLCommand2.Parameters.AddWithValue("@Involved", _Involved)
                    MySQLCommand2.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    MySQLCommand2.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    MySQLCommand2.Parameters.AddWithValue("@DateCreated", _DateCreated)
                    MySQLCommand2.Parameters.AddWithValue("@DateDue", _DateDue)
                    MySQLCommand2.Parameters.AddWithValue("@DateCompleted", _DateCompleted)
                    MySQLCommand2.Parameters.AddWithValue("@TAH_Clipping", _Clipping)
                    ' For a unique stamp this is normally 1. A value above 1 would mean several
                    ' rows shared the stamp.
                    Dim TAHUpdate = MySQLCommand2.ExecuteNonQuery()
                    MySQLConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return TAHUpdate
                Else
                    MySQLReader.Close()
                    MySQLConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -2 means the row to edit was not found. This header may need UpdateNew
                    ' instead.
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAHeader_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MySQLConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    'Update delete
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        If ConnectionString <> "" Then
            Dim ConnectionString = Me.ConnectionString
            Dim MySQLConnection As New SqlClient.SqlConnection(ConnectionString)
            Dim MySQLQuery = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            Dim MySQLCommand As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
            MySQLCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                MySQLConnection.Open()
                Dim MySQLReader = MySQLCommand.ExecuteReader
                If MySQLReader.Read Then
                    MySQLReader.Close()
                    ' Only IsDeleted is written, so all other stored columns keep their database
                    ' values even if this object holds different ones.
                    MySQLQuery = "UPDATE TAHeaders " &
                                               "SET " &
                                               "ItemStamp=@ItemStamp, IsDeleted=@IsDeleted " &
                                               "WHERE ItemStamp=@ItemStamp"
                    Dim MySQLCommand2 As New SqlClient.SqlCommand(MySQLQuery, MySQLConnection)
                    ' The in-memory flag is set before the command runs, so the object shows
                    ' deleted even if ExecuteNonQuery then throws.
                    _IsDeleted = True
                    MySQLCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    MySQLCommand2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim TAHUpdate = MySQLCommand2.ExecuteNonQuery()
                    MySQLConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return TAHUpdate
                Else
                    MySQLReader.Close()
                    MySQLConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' -3 means there was no row to mark deleted.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "_clsExTAHeader_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                MySQLConnection.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    'Send mails
    Public Function SendMails(ByVal SupportData As String) As Integer
        Dim ErrorCount As Integer = 0
        Try
            If SupportData <> "" Then
                ' Substring(0, 1) is safe here because the empty case is excluded just above.
                If SupportData.Substring(0, 1) = "S" Then
                    ' The items are reloaded for this task number on each call, so a second call
                    ' sees any changes saved since the first.
                    TAItems = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString) 'OBSOLETE - _VesselsConnectionString = ""
                    If frmZALVINIA.ZALVINIA.DBSystem = "Office" Then
                        ' The status picks which item types receive mail. Any status not listed
                        ' here sends nothing.
                        Select Case _Status
                            Case "In progress"
                                ' Each item needs the matching type, IsMailNotified True and a
                                ' non-empty address. Items that fail any of these are skipped
                                ' without a message.
                                For i As Integer = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection(i).Type = "TOO" Then
                                        If TAItems.TAItemsCollection(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection(i).MailAddress <> "" Then
                                                ' TAVessel.VesselName is read here, so the vessel
                                                ' must be assigned by this point.
                                                Dim MsgMailContent As String = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: received to realization by: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & vbLf & vbLf &
                                                                               "Task generated by: " & _OwnerPositionDisplayed & vbLf &
                                                                               "VOYAGER message from: " & TAVessel.VesselName
                                                ' A failed send only shows a message box, and the
                                                ' loop goes on to the next recipient. Result 1 means
                                                ' sent, 0 means the vessel has no sender address and
                                                ' -1 means the send failed.
                                                Select Case funSendMail(TAItems.TAItemsCollection(i).MailAddress, "VOYAGER message - do not respond.", MsgMailContent)
                                                    Case 1
                                                        'ok
                                                    Case 0
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Case -1
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                End Select
                                            End If
                                        End If
                                    End If
                                Next
                            Case "Full executed"
                                For i As Integer = 0 To TAItems.TAItemsCollection.Count - 1
                                    ' VB's Or evaluates both Type comparisons, which is harmless
                                    ' here because both only read a property.
                                    If TAItems.TAItemsCollection(i).Type = "CON" Or TAItems.TAItemsCollection(i).Type = "NOT" Then
                                        If TAItems.TAItemsCollection(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection(i).MailAddress <> "" Then
                                                Dim MsgMailContent As String = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: full executed redy to confirm or/and notify" & vbLf & vbLf &
                                                                               "VOYAGER message from: " & TAVessel.VesselName
                                                Select Case funSendMail(TAItems.TAItemsCollection(i).MailAddress, "VOYAGER message - do not respond.", MsgMailContent)
                                                    Case 1
                                                        'ok
                                                    Case 0
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Case -1
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                End Select
                                            End If
                                        End If
                                    End If
                                Next
                            Case "Returned"
                                ' Sequence 1 mails the FRM items. The separate check for 2 below
                                ' mails the TOO items, and any other sequence value sends nothing.
                                If _SequenceActual = 1 Then
                                    For i As Integer = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection(i).Type = "FRM" Then
                                            If TAItems.TAItemsCollection(i).IsMailNotified = True Then
                                                If TAItems.TAItemsCollection(i).MailAddress <> "" Then
                                                    Dim MsgMailContent As String = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to verify by: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & vbLf & vbLf &
                                                                                   "VOYAGER message from: " & TAVessel.VesselName
                                                    Select Case funSendMail(TAItems.TAItemsCollection(i).MailAddress, "VOYAGER message - do not respond.", MsgMailContent)
                                                        Case 1
                                                            'ok
                                                        Case 0
                                                            XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                        Case -1
                                                            XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    End Select
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                                If _SequenceActual = 2 Then
                                    For i As Integer = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection(i).Type = "TOO" Then
                                            If TAItems.TAItemsCollection(i).IsMailNotified = True Then
                                                If TAItems.TAItemsCollection(i).MailAddress <> "" Then
                                                    Dim MsgMailContent As String = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to realization by: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & vbLf & vbLf &
                                                                                   "VOYAGER message from: " & TAVessel.VesselName
                                                    Select Case funSendMail(TAItems.TAItemsCollection(i).MailAddress, "VOYAGER message - do not respond.", MsgMailContent)
                                                        Case 1
                                                            'ok
                                                        Case 0
                                                            XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                        Case -1
                                                            XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    End Select
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            Case "Completed"
                                For i As Integer = 0 To TAItems.TAItemsCollection.Count - 1
                                    ' Completion mails go to both CON and FRM items. A single item
                                    ' of either type gets at most one mail per call.
                                    If TAItems.TAItemsCollection(i).Type = "CON" Or TAItems.TAItemsCollection(i).Type = "FRM" Then
                                        If TAItems.TAItemsCollection(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection(i).MailAddress <> "" Then
                                                Dim MsgMailContent As String = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: completed" & vbLf & vbLf &
                                                                               "VOYAGER message from: " & TAVessel.VesselName
                                                Select Case funSendMail(TAItems.TAItemsCollection(i).MailAddress, "VOYAGER message - do not respond.", MsgMailContent)
                                                    Case 1
                                                        'ok
                                                    Case 0
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                    Case -1
                                                        XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                                End Select
                                            End If
                                        End If
                                    End If
                                Next
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception
            ' The counter starts at 0 and is incremented once, so any escaping exception yields 1.
            ErrorCount = ErrorCount + 1
            Return ErrorCount
        End Try
    End Function
    'Send mail method
    Private Function funSendMail(ByVal MailAddressToSend As String,
                                 ByVal MailSubject As String,
                                 ByVal MailContent As String) As Integer
        If TAVessel.VoyagerMailAddress <> "" Then
            ' Connects on port 25 and requires SSL, using the login and password stored on the
            ' vessel.
            Dim client As New System.Net.Mail.SmtpClient(TAVessel.VoyagerSMTPServer, 25)
            client.Credentials = New System.Net.NetworkCredential(TAVessel.VoyagerMailLogin, TAVessel.VoyagerMailPassword)
            client.EnableSsl = True
            ' Built before the Try, so a malformed recipient address throws out of this method
            ' into SendMails' handler instead of returning -1.
            Dim mailaddress As New System.Net.Mail.MailAddress(MailAddressToSend)
            Dim message As New System.Net.Mail.MailMessage()
            message.From = New System.Net.Mail.MailAddress(TAVessel.VoyagerMailAddress)
            message.To.Add(mailaddress)
            message.IsBodyHtml = False
            message.Subject = MailSubject
            message.Body = MailContent
            Try
                client.Send(message)
                ' Returning inside Try still runs the Finally block, so the message and client are
                ' disposed on every path.
                Return 1 '1=ok
            Catch ex As Exception 'When user mailaddress is not properly or any internet connection error.
                ' Any Send failure, such as an unreachable server or a rejected address, is
                ' reduced to -1 with no detail.
                Return -1
            Finally
                message.Dispose()
                client.Dispose()
            End Try
        Else
            ' The check is on the sender address; the recipient's address is checked by the
            ' caller.
            Return 0 'No mail address
        End If
    End Function
    'Dispose
    Private disposedValue As Boolean        ' Dupression des appels redondants

    ' ce code est ajouté par Visual Basic pour implémenter correctement le modèle supprimable.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released when disposing. The method only records that disposal happened, and
        ' later calls have no further effect.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code est ajouté par Visual Basic pour implémenter correctement le modèle supprimable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(disposing As Boolean).
        Dispose(True)
        ' The class has no finalizer of its own, so this call only follows the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub

End Class
