' Keeps one TAItems row in memory and reads or writes it in SQL Server through parameterized
' ADO.NET commands. The first constructor makes an unsaved item with a new GUID stamp. The second
' constructor and Load read a row by stamp into the same fields, then set IsEditable by comparing
' the stored owner with the caller's opener position and signature. Owner positions are stored as
' prefixes and are turned into display names, or back, through a Positions table on the separate
' vessels connection. UpdateNew, UpdateEdit and UpdateDelete first look up the stamp, write only
' when the row's presence suits the operation, then report to clsExportLogger.
Imports System.Data.Sql
Imports System.Data.SqlClient

''' <summary>
''' Every field is a string, number, date or flag, and each database method opens and closes its own
''' connection, so no connection stays open on the object between calls.
''' </summary>
Public Class clsTAItem
    Implements IDisposable

#Region "Variables, proporties and construtors"
    ''' <summary>
    ''' This is the key of the TAItems row, and every query and update in this class filters on it.
    ''' New items get a GUID string, and loaded items keep the stamp they were read with.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' This holds the TaskNumber column. A NULL value, a missing row or an empty stamp each give
    ''' the literal "ERRO00-TA-0000".
    ''' </summary>
    Private _TANumber As String
    Private _Count As Integer
    Private _Type As String
    ''' <summary>
    ''' It defaults to "Project" for new items and when the stored Status is NULL.
    ''' </summary>
    Private _Status As String
    ''' <summary>
    ''' It stays True until a matching row has been read. Only the constructors and Load set it, and
    ''' the Update methods leave it unchanged.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Loading computes this from the owner and the opener (see the rule after the column reads).
    ''' New items and unmatched stamps are always editable.
    ''' </summary>
    Private _IsEditable As Boolean
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' This is the position prefix as stored in the OwnerPosition column. FixOwnerPositionPrefix
    ''' fills it from a display name.
    ''' </summary>
    Private _OwnerPosition As String
    ''' <summary>
    ''' It is never written to the database. Only FixOwnerPositionDisplayed refreshes it, so
    ''' assigning OwnerPosition alone leaves it stale.
    ''' </summary>
    Private _OwnerPositionDisplayed As String
    Private _OwnerSignature As String
    ''' <summary>
    ''' The opener fields describe the current user. The caller passes them in, they are never read
    ''' from or saved to TAItems, and they only feed the IsEditable decision.
    ''' </summary>
    Private _OpenerPosition As String
    Private _OpenerSignature As String
    ''' <summary>
    ''' This is the date column of the row. A new item and a NULL stored value both get
    ''' DateTime.Today, which is today's date at midnight.
    ''' </summary>
    Private _DateType As DateTime
    Private _CompletedBy As String
    Private _IsMailNotified As Boolean
    Private _MailAddress As String
    Private _Comments As String
    '--
    Private _ConnectionString As String
    ''' <summary>
    ''' Only the two Fix methods use this connection, to query the Positions table.
    ''' </summary>
    Private _VesselsConnectionString As String

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property TANumber As String
        Get
            Return _TANumber
        End Get
        Set(value As String)
            _TANumber = value
        End Set
    End Property
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property
    Public Property Type As String
        Get
            Return _Type
        End Get
        Set(value As String)
            _Type = value
        End Set
    End Property
    Public Property Status As String
        Get
            Return _Status
        End Get
        Set(value As String)
            _Status = value
        End Set
    End Property
    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property
    ''' <summary>
    ''' The property is writable from outside, so callers can override the computed value. Nothing
    ''' in this class checks it before saving.
    ''' </summary>
    Public Property IsEditable As Boolean
        Get
            Return _IsEditable
        End Get
        Set(value As Boolean)
            _IsEditable = value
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
    ''' <summary>
    ''' Setting this does not refresh OwnerPositionDisplayed, so call FixOwnerPositionDisplayed with
    ''' the new prefix afterwards.
    ''' </summary>
    Public Property OwnerPosition As String
        Get
            Return _OwnerPosition
        End Get
        Set(value As String)
            _OwnerPosition = value
        End Set
    End Property
    Public Property OwnerPositionDisplayed As String
        Get
            Return _OwnerPositionDisplayed
        End Get
        Set(value As String)
            _OwnerPositionDisplayed = value
        End Set
    End Property
    Public Property OwnerSignature As String
        Get
            Return _OwnerSignature
        End Get
        Set(value As String)
            _OwnerSignature = value
        End Set
    End Property
    Public Property OpenerPosition As String
        Get
            Return _OpenerPosition
        End Get
        Set(value As String)
            _OpenerPosition = value
        End Set
    End Property
    Public Property OpenerSignature As String
        Get
            Return _OpenerSignature
        End Get
        Set(value As String)
            _OpenerSignature = value
        End Set
    End Property
    ''' <summary>
    ''' A row read from the database keeps the time part of the stored value. Only the defaults are
    ''' truncated to midnight.
    ''' </summary>
    Public Property DateType As DateTime
        Get
            Return _DateType
        End Get
        Set(value As DateTime)
            _DateType = value
        End Set
    End Property
    Public Property CompletedBy As String
        Get
            Return _CompletedBy
        End Get
        Set(value As String)
            _CompletedBy = value
        End Set
    End Property
    Public Property IsMailNotified As Boolean
        Get
            Return _IsMailNotified
        End Get
        Set(value As Boolean)
            _IsMailNotified = value
        End Set
    End Property
    Public Property MailAddress As String
        Get
            Return _MailAddress
        End Get
        Set(value As String)
            _MailAddress = value
        End Set
    End Property
    Public Property Comments As String
        Get
            Return _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property
    '--
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' This builds a new item that exists only in memory until UpdateNew inserts it. Status starts
    ''' as "Project", and the item starts new, editable and not deleted.
    ''' </summary>
    Public Sub New(ByVal TaskNumber As String, ByVal Count As Integer, ByVal Type As String, ByVal OpenerPosition As String, ByVal OpenerSignature As String, ByVal DatabaseConnectionString As String, ByVal VesselsDatabaseConnectionString As String)
        ' A fresh GUID string becomes the key, so the item never reuses a stamp read by the other
        ' constructor.
        _ItemStamp = System.Guid.NewGuid().ToString()

        'CONNECTION STRING **********************************************************************************************************************************************************
        _ConnectionString = DatabaseConnectionString
        ' This must be set before FixOwnerPositionDisplayed runs below, because that method reads
        ' _VesselsConnectionString to reach the Positions table.
        _VesselsConnectionString = VesselsDatabaseConnectionString
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------

        'PROPERTIES *****************************************************************************************************************************************************************
        _TANumber = TaskNumber
        _Count = Count
        _Type = Type
        _Status = "Project"
        _IsNew = True
        _IsEditable = True
        _IsDeleted = False
        ' For type "FRM", the opener becomes owner and signer at once. For example, opener
        ' "CM"/"S1" gives OwnerPosition "CM", with OwnerSignature and CompletedBy "S1". Any other
        ' type starts unowned, with empty strings.
        If _Type = "FRM" Then
            _OwnerPosition = OpenerPosition
            FixOwnerPositionDisplayed(_OwnerPosition)
            _OwnerSignature = OpenerSignature
            _CompletedBy = OpenerSignature
        Else
            _OwnerPosition = ""
            ' With an empty prefix this only sets the display name to "" and makes no database
            ' call.
            FixOwnerPositionDisplayed(_OwnerPosition)
            _OwnerSignature = ""
            _CompletedBy = ""
        End If
        _OpenerPosition = OpenerPosition
        _OpenerSignature = OpenerSignature
        _DateType = DateTime.Today
        _IsMailNotified = False
        _MailAddress = ""
        _Comments = ""
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' This loads an existing item by stamp. OpenerPosition and OpenerSignature describe the
    ''' current user and only decide IsEditable. Load repeats the same steps on an existing
    ''' instance.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal OpenerPosition As String, ByVal OpenerSignature As String, ByVal DatabaseConnectionString As String, ByVal VesselsDatabaseConnectionString As String)
        ' An empty stamp skips the database and builds an unsaved item with a new GUID (see the
        ' Else branch at the end).
        If ItemStamp <> "" Then
            'PROPERTIES *****************************************************************************************************************************************************************
            _ItemStamp = ItemStamp

            'CONNECTION STRING **********************************************************************************************************************************************************
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString

            ' Without a main connection string, the item gets the same defaults as a missing row
            ' but keeps the given stamp. Any later UpdateNew then returns -4.
            If _ConnectionString <> "" Then
                Dim nConnection As String = _ConnectionString
                Dim nSqlConnection As New SqlConnection(nConnection)
                Dim nQuery As String = "SELECT * FROM TAItems WHERE ItemStamp = @ItemStamp"
                Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
                With nSqlCommand
                    ' The stamp is bound as a parameter, not concatenated into the SQL text.
                    .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                End With
                ' If opening, reading or the nested position lookup throws, the error is shown in
                ' a message box and the constructor still completes. Fields assigned before the
                ' failure keep their values, and the rest stay at their type defaults (Nothing, 0,
                ' False, DateTime.MinValue).
                Try
                    nSqlConnection.Open()
                    Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                    ' Only the first returned row is used.
                    If nSqlDataReader.Read() Then

                        ' Each column is checked for DBNull before conversion, so a NULL becomes a
                        ' default instead of causing a cast error. The column names must exist in
                        ' TAItems, or the indexer throws into the Catch.
                        If nSqlDataReader("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = nSqlDataReader("TaskNumber").ToString()
                        End If

                        If nSqlDataReader("Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(nSqlDataReader("Count"))
                        End If

                        If nSqlDataReader("Type") Is DBNull.Value Then
                            _Type = ""
                        Else
                            _Type = nSqlDataReader("Type").ToString()
                        End If

                        If nSqlDataReader("Status") Is DBNull.Value Then
                            _Status = "Project"
                        Else
                            _Status = nSqlDataReader("Status").ToString()
                        End If

                        ' A row was found, so the item counts as already stored. UpdateEdit and
                        ' UpdateDelete can act on it, and UpdateNew would return -1.
                        _IsNew = False

                        If nSqlDataReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(nSqlDataReader("IsDeleted"))
                        End If

                        If nSqlDataReader("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = nSqlDataReader("OwnerPosition").ToString()
                        End If
                        ' This runs a second query, on its own connection to the vessels database,
                        ' while this reader stays open on the main connection. It has to follow
                        ' the read of _OwnerPosition.
                        FixOwnerPositionDisplayed(_OwnerPosition)
                        If nSqlDataReader("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = nSqlDataReader("OwnerSignature").ToString()
                        End If
                        ' The opener values come from the caller, not from the row.
                        _OpenerPosition = OpenerPosition
                        _OpenerSignature = OpenerSignature

                        If nSqlDataReader("DateType") Is DBNull.Value Then
                            _DateType = DateTime.Today
                        Else
                            ' CDate converts the stored value, and its time part is kept.
                            _DateType = CDate(nSqlDataReader("DateType"))
                        End If

                        If nSqlDataReader("CompletedBy") Is DBNull.Value Then
                            _CompletedBy = ""
                        Else
                            _CompletedBy = nSqlDataReader("CompletedBy").ToString()
                        End If

                        If nSqlDataReader("IsMailNotified") Is DBNull.Value Then
                            _IsMailNotified = False
                        Else
                            ' CBool accepts bit columns as well as numbers, and any non-zero
                            ' number gives True.
                            _IsMailNotified = CBool(nSqlDataReader("IsMailNotified"))
                        End If

                        If nSqlDataReader("MailAddress") Is DBNull.Value Then
                            _MailAddress = ""
                        Else
                            _MailAddress = nSqlDataReader("MailAddress").ToString()
                        End If

                        If nSqlDataReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = nSqlDataReader("Comments").ToString()
                        End If

                        ' The item is editable only when the stored owner position equals the
                        ' caller's position and the item is either unsigned or signed by the
                        ' caller. For example, owner "CM" with no signature and opener "CM" gives
                        ' True. Owner "CM" signed "S1" with opener "CM"/"S2" gives False. Owner
                        ' "CM" with opener "ST" gives False whatever the signatures.
                        If _OwnerPosition = _OpenerPosition Then
                            If _OwnerSignature = "" Then
                                _IsEditable = True
                            Else
                                If _OpenerSignature = _OwnerSignature Then
                                    _IsEditable = True
                                Else
                                    _IsEditable = False
                                End If
                            End If
                        Else
                            _IsEditable = False
                        End If
                    Else
                        ' No row matches the stamp, so the item is treated as new with defaults
                        ' but keeps the requested stamp. A later UpdateNew inserts it under that
                        ' stamp.
                        _TANumber = "ERRO00-TA-0000"
                        _Count = 0
                        ' No parameter here is named Type, so this reads the class's own Type
                        ' property. _Type therefore keeps its current value, which is Nothing on a
                        ' fresh instance.
                        _Type = Type
                        _Status = "Project"
                        _IsNew = True
                        _IsEditable = True
                        _IsDeleted = False
                        _OwnerPosition = ""
                        FixOwnerPositionDisplayed(_OwnerPosition)
                        _OwnerSignature = ""
                        _OpenerPosition = OpenerPosition
                        _OpenerSignature = OpenerSignature
                        _DateType = DateTime.Today
                        _CompletedBy = ""
                        _IsMailNotified = False
                        _MailAddress = ""
                        _Comments = ""
                    End If
                    ' The reader is closed before the connection. FixOwnerPositionDisplayed has
                    ' already closed its own connection.
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                Catch ex As Exception
                    nSqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' These are the same defaults as for a missing row, but no query is attempted.
                _TANumber = "ERRO00-TA-0000"
                _Count = 0
                _Type = Type
                _Status = "Project"
                _IsNew = True
                _IsEditable = True
                _IsDeleted = False
                _OwnerPosition = ""
                FixOwnerPositionDisplayed(_OwnerPosition)
                _OwnerSignature = ""
                _OpenerPosition = OpenerPosition
                _OpenerSignature = OpenerSignature
                _DateType = DateTime.Today
                _CompletedBy = ""
                _IsMailNotified = False
                _MailAddress = ""
                _Comments = ""
                '--
                _ConnectionString = DatabaseConnectionString
                Exit Sub
            End If
        Else
            ' An empty stamp generates a new GUID, and the item starts unsaved and editable.
            ' _VesselsConnectionString is not assigned on this path, so the Fix methods on this
            ' instance only clear their target field until VesselsConnectionString is set.
            _ItemStamp = System.Guid.NewGuid().ToString()
            _TANumber = "ERRO00-TA-0000"
            _Count = 0
            _Type = Type
            _Status = "Project"
            _IsNew = True
            _IsEditable = True
            _IsDeleted = False
            _OwnerPosition = ""
            FixOwnerPositionDisplayed(_OwnerPosition)
            _OwnerSignature = ""
            _OpenerPosition = OpenerPosition
            _OpenerSignature = OpenerSignature
            _DateType = DateTime.Today
            _CompletedBy = ""
            _IsMailNotified = False
            _MailAddress = ""
            _Comments = ""
            '--
            _ConnectionString = DatabaseConnectionString
            '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub

    ''' <summary>
    ''' This refills an existing instance by stamp, using the same steps as the loading constructor.
    ''' On the success path every field is overwritten, so it can reload the item or point the
    ''' object at another row.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String, ByVal OpenerPosition As String, ByVal OpenerSignature As String, ByVal DatabaseConnectionString As String, ByVal VesselsDatabaseConnectionString As String)
        If ItemStamp <> "" Then
            'PROPERTIES *****************************************************************************************************************************************************************
            _ItemStamp = ItemStamp

            'CONNECTION STRING **********************************************************************************************************************************************************
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsDatabaseConnectionString

            If _ConnectionString <> "" Then
                Dim nConnection As String = _ConnectionString
                Dim nSqlConnection As New SqlConnection(nConnection)
                Dim nQuery As String = "SELECT * FROM TAItems WHERE ItemStamp = @ItemStamp"
                Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
                With nSqlCommand
                    .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                End With
                Try
                    nSqlConnection.Open()
                    Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                    ' The column mapping and NULL defaults are the same as in the constructor, so
                    ' keep the two in step when a column changes.
                    If nSqlDataReader.Read() Then

                        If nSqlDataReader("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = nSqlDataReader("TaskNumber").ToString()
                        End If

                        If nSqlDataReader("Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = CInt(nSqlDataReader("Count"))
                        End If

                        If nSqlDataReader("Type") Is DBNull.Value Then
                            _Type = ""
                        Else
                            _Type = nSqlDataReader("Type").ToString()
                        End If

                        If nSqlDataReader("Status") Is DBNull.Value Then
                            _Status = "Project"
                        Else
                            _Status = nSqlDataReader("Status").ToString()
                        End If

                        _IsNew = False

                        If nSqlDataReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(nSqlDataReader("IsDeleted"))
                        End If

                        If nSqlDataReader("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = nSqlDataReader("OwnerPosition").ToString()
                        End If
                        FixOwnerPositionDisplayed(_OwnerPosition)
                        If nSqlDataReader("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = nSqlDataReader("OwnerSignature").ToString()
                        End If
                        _OpenerPosition = OpenerPosition
                        _OpenerSignature = OpenerSignature

                        If nSqlDataReader("DateType") Is DBNull.Value Then
                            _DateType = DateTime.Today
                        Else
                            _DateType = CDate(nSqlDataReader("DateType"))
                        End If

                        If nSqlDataReader("CompletedBy") Is DBNull.Value Then
                            _CompletedBy = ""
                        Else
                            _CompletedBy = nSqlDataReader("CompletedBy").ToString()
                        End If

                        If nSqlDataReader("IsMailNotified") Is DBNull.Value Then
                            _IsMailNotified = False
                        Else
                            _IsMailNotified = CBool(nSqlDataReader("IsMailNotified"))
                        End If

                        If nSqlDataReader("MailAddress") Is DBNull.Value Then
                            _MailAddress = ""
                        Else
                            _MailAddress = nSqlDataReader("MailAddress").ToString()
                        End If

                        If nSqlDataReader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = nSqlDataReader("Comments").ToString()
                        End If

                        ' This is the same editability rule as in the constructor, applied to the
                        ' freshly read owner and the given opener.
                        If _OwnerPosition = _OpenerPosition Then
                            If _OwnerSignature = "" Then
                                _IsEditable = True
                            Else
                                If _OpenerSignature = _OwnerSignature Then
                                    _IsEditable = True
                                Else
                                    _IsEditable = False
                                End If
                            End If
                        Else
                            _IsEditable = False
                        End If
                    Else
                        ' A missing row resets the object to new defaults while keeping the
                        ' requested stamp, even if it previously held another loaded item.
                        _TANumber = "ERRO00-TA-0000"
                        _Count = 0
                        _Type = Type
                        _Status = "Project"
                        _IsNew = True
                        _IsEditable = True
                        _IsDeleted = False
                        _OwnerPosition = ""
                        FixOwnerPositionDisplayed(_OwnerPosition)
                        _OwnerSignature = ""
                        _OpenerPosition = OpenerPosition
                        _OpenerSignature = OpenerSignature
                        _DateType = DateTime.Today
                        _CompletedBy = ""
                        _IsMailNotified = False
                        _MailAddress = ""
                        _Comments = ""
                    End If
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                Catch ex As Exception
                    nSqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                _TANumber = "ERRO00-TA-0000"
                _Count = 0
                _Type = Type
                _Status = "Project"
                _IsNew = True
                _IsEditable = True
                _IsDeleted = False
                _OwnerPosition = ""
                FixOwnerPositionDisplayed(_OwnerPosition)
                _OwnerSignature = ""
                _OpenerPosition = OpenerPosition
                _OpenerSignature = OpenerSignature
                _DateType = DateTime.Today
                _CompletedBy = ""
                _IsMailNotified = False
                _MailAddress = ""
                _Comments = ""
                '--
                _ConnectionString = DatabaseConnectionString
                Exit Sub
            End If
        Else
            ' This branch keeps the earlier _VesselsConnectionString because it does not assign
            ' one.
            _ItemStamp = System.Guid.NewGuid().ToString()
            _TANumber = "ERRO00-TA-0000"
            ' Count here is the instance's own property, so _Count keeps its current value instead
            ' of being reset to 0 as in the constructor.
            _Count = Count
            _Type = Type
            _Status = "Project"
            _IsNew = True
            _IsEditable = True
            _IsDeleted = False
            _OwnerPosition = ""
            FixOwnerPositionDisplayed(_OwnerPosition)
            _OwnerSignature = ""
            _OpenerPosition = OpenerPosition
            _OpenerSignature = OpenerSignature
            _DateType = DateTime.Today
            _CompletedBy = ""
            _IsMailNotified = False
            _MailAddress = ""
            _Comments = ""
            '--
            _ConnectionString = DatabaseConnectionString
            '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' This sets _OwnerPositionDisplayed from the PositionPolish column of the Positions row whose
    ''' Prefix matches the argument. It needs _VesselsConnectionString, returns nothing, and reports
    ''' database errors only in a message box.
    ''' </summary>
    Public Sub FixOwnerPositionDisplayed(ByVal nOwnerPositionPrefix As String)
        If nOwnerPositionPrefix <> "" Then
            If _VesselsConnectionString <> "" Then
                Dim nConnection As String = _VesselsConnectionString
                Dim nSqlConnection As New SqlConnection(nConnection)
                Dim nQuery As String = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
                With nSqlCommand
                    .Parameters.AddWithValue("@Prefix", nOwnerPositionPrefix)
                End With
                Try
                    nSqlConnection.Open()
                    Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                    ' When the prefix matches, the name comes from the first row, and a NULL name
                    ' becomes "".
                    If nSqlDataReader.Read() Then
                        If nSqlDataReader("PositionPolish") Is DBNull.Value Then
                            _OwnerPositionDisplayed = ""
                        Else
                            _OwnerPositionDisplayed = nSqlDataReader("PositionPolish").ToString()
                        End If
                    Else
                        ' When no row matches, only "AD" and "XX" have built-in names. Any other
                        ' unmatched prefix leaves the previous display name in place.
                        Select Case nOwnerPositionPrefix
                            Case "AD"
                                _OwnerPositionDisplayed = "Administrator"
                            Case "XX"
                                _OwnerPositionDisplayed = "None"
                            Case ""
                                _OwnerPositionDisplayed = ""
                        End Select
                    End If
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                Catch ex As Exception
                    nSqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Without the vessels connection the display name is cleared.
                _OwnerPositionDisplayed = ""
                Exit Sub
            End If
        Else
            _OwnerPositionDisplayed = ""
        End If
    End Sub
    ''' <summary>
    ''' This is the reverse of FixOwnerPositionDisplayed. It finds the Positions row whose
    ''' PositionPolish equals the given name and stores its Prefix in _OwnerPosition. It does not
    ''' touch _OwnerPositionDisplayed.
    ''' </summary>
    Public Sub FixOwnerPositionPrefix(ByVal nOwnerPositionName As String)
        If nOwnerPositionName <> "" Then
            If _VesselsConnectionString <> "" Then
                Dim nConnection As String = _VesselsConnectionString
                Dim nSqlConnection As New SqlConnection(nConnection)
                Dim nQuery As String = "SELECT * FROM Positions WHERE PositionPolish=@PositionPolish"
                Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
                With nSqlCommand
                    .Parameters.AddWithValue("@PositionPolish", nOwnerPositionName)
                End With
                Try
                    nSqlConnection.Open()
                    Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                    If nSqlDataReader.Read() Then
                        If nSqlDataReader("Prefix") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = nSqlDataReader("Prefix").ToString()
                        End If
                    Else
                        ' The fallback mirrors the other method: "Administrator" maps to "AD" and
                        ' "None" maps to "XX". Other unmatched names keep the previous
                        ' _OwnerPosition.
                        Select Case nOwnerPositionName
                            Case "Administrator"
                                _OwnerPosition = "AD"
                            Case "None"
                                _OwnerPosition = "XX"
                            Case ""
                                _OwnerPosition = ""
                        End Select
                    End If
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                Catch ex As Exception
                    nSqlConnection.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' An empty vessels connection clears the owner prefix, so a following UpdateNew or
                ' UpdateEdit stores "".
                _OwnerPosition = ""
                Exit Sub
            End If
        Else
            _OwnerPosition = ""
        End If
    End Sub
    ''' <summary>
    ''' This inserts the item only when no row with its stamp exists yet. It returns the rows
    ''' affected by the INSERT, -1 if the stamp is already stored, -4 without a connection string,
    ''' or 0 (the Integer default) when an exception was caught and shown. IsFromExport and
    ''' SyncFileName are only passed on to the export logger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim nConnection As String = _ConnectionString
            Dim nSqlConnection As New SqlConnection(nConnection)
            Dim nQuery As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
            With nSqlCommand
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                nSqlConnection.Open()
                Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                ' The existence check stops a repeated call on the same object from inserting a
                ' duplicate. The reader must be closed before the INSERT, because a SqlConnection
                ' without MARS allows only one open reader.
                If Not nSqlDataReader.Read() Then
                    nSqlDataReader.Close()
                    ' The statement has no column list, so values bind by position. TAItems must
                    ' have exactly these thirteen columns in this order.
                    nQuery = "INSERT INTO TAItems VALUES (@ItemStamp, @TaskNumber, @Count, @Type, @Status, @IsDeleted, @OwnerPosition, @OwnerSignature, @DateType, @CompletedBy, @IsMailNotified, @MailAddress, @Comments)"
                    Dim nSqlCommand1 As New SqlCommand(nQuery, nSqlConnection)
                    With nSqlCommand1
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@TaskNumber", _TANumber)
                        .Parameters.AddWithValue("@Count", _Count)
                        .Parameters.AddWithValue("@Type", _Type)
                        .Parameters.AddWithValue("@Status", _Status)
                        .Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        .Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                        .Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                        .Parameters.AddWithValue("@DateType", _DateType)
                        .Parameters.AddWithValue("@CompletedBy", _CompletedBy)
                        .Parameters.AddWithValue("@IsMailNotified", _IsMailNotified)
                        .Parameters.AddWithValue("@MailAddress", _MailAddress)
                        .Parameters.AddWithValue("@Comments", _Comments)
                    End With
                    ' ExecuteNonQuery returns the number of rows inserted.
                    Dim nRes As Integer = nSqlCommand1.ExecuteNonQuery()
                    ' The connection is closed before the logger is created, so the row is already
                    ' written. If the logger throws, control still reaches the Catch, and the
                    ' method returns 0 even though the insert succeeded.
                    nSqlConnection.Close()

                    ' This reports the insert to clsExportLogger under "_clsExTAItem" with action
                    ' code "N". UpdateEdit uses "E" and UpdateDelete uses "D".
                    Dim nExportLogger As New clsExportLogger("_clsExTAItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    Return nRes
                Else
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                    Return (-1)
                End If
            Catch ex As Exception
                ' The Catch only closes the connection and shows the message. Control then leaves
                ' the Try without a Return, which is why the result is 0.
                nSqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' This rewrites every stored column except IsDeleted on an existing row. It returns the rows
    ''' affected, -2 if the stamp is not in TAItems, -4 without a connection string, or 0 after a
    ''' caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim nConnection As String = _ConnectionString
            Dim nSqlConnection As New SqlConnection(nConnection)
            Dim nQuery As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
            With nSqlCommand
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                nSqlConnection.Open()
                Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                ' The row must already exist. A new item that was never inserted gets -2 here, not
                ' an insert.
                If nSqlDataReader.Read() Then
                    nSqlDataReader.Close()
                    ' ItemStamp is set to itself because it is also the WHERE key. IsDeleted is
                    ' absent, so after insertion only UpdateDelete changes it within this class.
                    nQuery = "UPDATE TAItems SET ItemStamp=@ItemStamp, TaskNumber=@TaskNumber, Count=@Count, Type=@Type, Status=@Status, OwnerPosition=@OwnerPosition, OwnerSignature=@OwnerSignature, DateType=@DateType, CompletedBy=@CompletedBy, IsMailNotified=@IsMailNotified, MailAddress=@MailAddress, Comments=@Comments  WHERE ItemStamp=@ItemStamp"
                    Dim nSqlCommand1 As New SqlCommand(nQuery, nSqlConnection)
                    With nSqlCommand1
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@TaskNumber", _TANumber)
                        .Parameters.AddWithValue("@Count", _Count)
                        .Parameters.AddWithValue("@Type", _Type)
                        .Parameters.AddWithValue("@Status", _Status)
                        .Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                        .Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                        .Parameters.AddWithValue("@DateType", _DateType)
                        .Parameters.AddWithValue("@CompletedBy", _CompletedBy)
                        .Parameters.AddWithValue("@IsMailNotified", _IsMailNotified)
                        .Parameters.AddWithValue("@MailAddress", _MailAddress)
                        .Parameters.AddWithValue("@Comments", _Comments)
                    End With
                    ' The count of updated rows is returned to the caller unchanged.
                    Dim nRes As Integer = nSqlCommand1.ExecuteNonQuery()
                    nSqlConnection.Close()

                    Dim nExportLogger As New clsExportLogger("_clsExTAItem", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    Return nRes
                Else
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                    Return (-2)
                End If
            Catch ex As Exception
                nSqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return (-4)
        End If
    End Function
    ''' <summary>
    ''' This is a soft delete: the row stays in TAItems and only IsDeleted is set to True. It
    ''' returns the rows affected, -3 if the stamp is missing, -4 without a connection string, or 0
    ''' after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _ConnectionString <> "" Then
            Dim nConnection As String = _ConnectionString
            Dim nSqlConnection As New SqlConnection(nConnection)
            Dim nQuery As String = "SELECT * FROM TAItems WHERE ItemStamp=@ItemStamp"
            Dim nSqlCommand As New SqlCommand(nQuery, nSqlConnection)
            With nSqlCommand
                .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            End With
            Try
                nSqlConnection.Open()
                Dim nSqlDataReader As SqlDataReader = nSqlCommand.ExecuteReader()
                If nSqlDataReader.Read() Then
                    nSqlDataReader.Close()
                    nQuery = "UPDATE TAItems SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim nSqlCommand1 As New SqlCommand(nQuery, nSqlConnection)
                    ' The in-memory flag is set before the command runs, so it reads True even if
                    ' the UPDATE then throws.
                    _IsDeleted = True
                    With nSqlCommand1
                        .Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    End With
                    ' This is the number of rows whose flag was set, 1 when the stamp is unique.
                    Dim nRes As Integer = nSqlCommand1.ExecuteNonQuery()
                    nSqlConnection.Close()

                    Dim nExportLogger As New clsExportLogger("_clsExTAItem", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    nExportLogger.UpdateNewEntry(IsFromExport)

                    Return nRes
                Else
                    nSqlDataReader.Close()
                    nSqlConnection.Close()
                    Return (-3)
                End If
            Catch ex As Exception
                nSqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return (-4)
        End If
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' This is set on the first call to Dispose(Boolean), and no other member reads it.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The object holds no connection or other disposable member between calls, so the guarded
        ' block is empty and Dispose only records that it ran.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class declares no finalizer of its own, so this call changes nothing about its
        ' cleanup.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
