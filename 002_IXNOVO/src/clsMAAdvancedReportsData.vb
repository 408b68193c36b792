''' <summary>
''' Holds one row of the MAAdvancedReportsData table in memory, with a typed value slot for each
''' supported kind of data plus a free-text comment. A row is found either by its item stamp or by
''' the pair of control name and log report item stamp, through the constructors or the two Load
''' methods, which all run the same SELECT and copy each column in. A DBNull column becomes "",
''' False, 0 or Date.Today. UpdateNew, UpdateEdit and UpdateDelete reuse the stored connection
''' string and item stamp, check for the row first, write it, then record the action through
''' clsExportLogger. Database errors are shown in a DevExpress message box and never rethrown to the
''' caller.
''' </summary>
Public Class clsMAAdvancedReportsData

    Implements IDisposable

    ''' <summary>
    ''' Primary key of the row: every SELECT, UPDATE and soft delete matches on this value. It is a
    ''' new GUID string when no stored row is found, except in the two item-stamp paths, which keep
    ''' the stamp that was passed in.
    ''' </summary>
    Private _ItemStamp As String
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True while the object has not been read from or inserted into the table. Each successful
    ''' load sets it False, and UpdateNew sets it False after its INSERT. No method here reads it
    ''' back, so callers have to check it themselves to choose between UpdateNew and UpdateEdit.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Together with _ControlName, this forms the second lookup key used by the three-argument
    ''' constructor and LoadByControlName.
    ''' </summary>
    Private _LogReportItemStamp As String
    Private _ControlName As String
    Private _DataType As String 'bit, integer, single, double, string, date
    ''' <summary>
    ''' Value slots for one stored value each. DataType is stored beside them, but nothing in this
    ''' class checks it against the slot that holds the value, so every slot is read and written on
    ''' each load and save.
    ''' </summary>
    Private _ARBit As Boolean
    Private _ARInteger As Integer
    Private _ARSingle As Single
    Private _ARDouble As Double
    Private _ARString As String
    ''' <summary>
    ''' Defaults to Date.Today rather than Date.MinValue, both for new objects and when the column
    ''' is DBNull. A reloaded row with no date therefore shows the day of loading.
    ''' </summary>
    Private _ARDate As Date
    Private _Comments As String

    ''' <summary>
    ''' Every method that touches the database first tests this for an empty string. With no
    ''' connection string, loads leave fields as they are and the Update methods return -4.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property

    Public Property LogReportItemStamp() As String
        Get
            Return _LogReportItemStamp
        End Get
        Set(value As String)
            _LogReportItemStamp = value
        End Set
    End Property

    Public Property ControlName() As String
        Get
            Return _ControlName
        End Get
        Set(value As String)
            _ControlName = value
        End Set
    End Property

    Public Property DataType() As String
        Get
            Return _DataType
        End Get
        Set(value As String)
            _DataType = value
        End Set
    End Property

    Public Property ARBit() As Boolean
        Get
            Return _ARBit
        End Get
        Set(value As Boolean)
            _ARBit = value
        End Set
    End Property

    Public Property ARInteger() As Integer
        Get
            Return _ARInteger
        End Get
        Set(value As Integer)
            _ARInteger = value
        End Set
    End Property

    Public Property ARSingle() As Single
        Get
            Return _ARSingle
        End Get
        Set(value As Single)
            _ARSingle = value
        End Set
    End Property

    Public Property ARDouble() As Double
        Get
            Return _ARDouble
        End Get
        Set(value As Double)
            _ARDouble = value
        End Set
    End Property

    Public Property ARString() As String
        Get
            Return _ARString
        End Get
        Set(value As String)
            _ARString = value
        End Set
    End Property

    Public Property ARDate() As Date
        Get
            Return _ARDate
        End Get
        Set(value As Date)
            _ARDate = value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a new, unsaved record with a fresh GUID stamp and blank values. Nothing is read from
    ''' the database, so an empty connection string is accepted here and only matters when an Update
    ''' method is called.
    ''' </summary>
    Public Sub New(ByVal VesselConnectionString As String)

        'Create ItemStamp and AssignedItemStamp
        _ItemStamp = Guid.NewGuid.ToString()

        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        ' Goes through the IsNew property setter rather than the field, which has the same effect
        ' because the setter only assigns _IsNew.
        IsNew = True
        _LogReportItemStamp = ""
        _ControlName = ""
        _DataType = ""
        _ARBit = False
        _ARInteger = 0
        _ARSingle = 0
        _ARDouble = 0
        _ARString = ""
        _ARDate = Date.Today
        _Comments = ""

    End Sub

    ''' <summary>
    ''' Loads the row with the given item stamp. If none exists, it becomes a new record that keeps
    ''' that stamp, so a later UpdateNew inserts under the caller's stamp. An empty stamp gets a
    ''' fresh GUID and blank values instead.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, VesselConnectionString As String)

        ' Only an empty string takes the Else branch. Because of how VB compares strings, a
        ' Nothing stamp also equals "" and goes there too.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With a stamp but no connection string, only _ItemStamp and _ConnectionString are
            ' set. The other fields keep their type defaults (Nothing strings, False, 0,
            ' Date.MinValue), not the blank values used elsewhere.
            If _ConnectionString <> "" Then

                Dim AddNewConnstr As String = _ConnectionString
                Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
                Dim AddNewSQL As String
                ' SELECT * is read by column name below, so the order of columns in the table does
                ' not matter here, unlike the INSERT in UpdateNew.
                AddNewSQL = "SELECT * FROM MAAdvancedReportsData" &
                " WHERE ARD_ItemStamp=@ARD_ItemStamp"

                Dim AddNewCommand As SqlClient.SqlCommand
                AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                ' The stamp is sent as a parameter instead of being concatenated into the SQL, so
                ' quotes or other characters in it cannot change the statement.
                AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

                Try
                    AddNewConn.Open()

                    Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                    ' Only the first row returned is copied. If several rows share the stamp, the
                    ' rest are ignored.
                    If reader.Read Then

                        ' Every column follows the same pattern: DBNull maps to a fixed default,
                        ' otherwise the value is converted with CBool, CInt, CSng, CDbl, CDate or
                        ' ToString. For example, an ARD_Integer of 42 gives 42 and a NULL gives 0.
                        ' A value that cannot be converted throws and lands in the Catch below,
                        ' leaving the fields set so far.
                        If reader("ARD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("ARD_IsDeleted"))
                        End If

                        ' Rows that exist with ARD_IsDeleted True still load and still count as
                        ' not new. Callers must check IsDeleted to tell soft-deleted rows apart.
                        _IsNew = False

                        If reader("ARD_LogReportItemStamp") Is DBNull.Value Then
                            _LogReportItemStamp = ""
                        Else
                            _LogReportItemStamp = reader("ARD_LogReportItemStamp").ToString
                        End If

                        If reader("ARD_ControlName") Is DBNull.Value Then
                            _ControlName = ""
                        Else
                            _ControlName = reader("ARD_ControlName").ToString
                        End If

                        If reader("ARD_DataType") Is DBNull.Value Then
                            _DataType = ""
                        Else
                            _DataType = reader("ARD_DataType").ToString
                        End If

                        If reader("ARD_Bit") Is DBNull.Value Then
                            _ARBit = False
                        Else
                            _ARBit = CBool(reader("ARD_Bit"))
                        End If

                        If reader("ARD_Integer") Is DBNull.Value Then
                            _ARInteger = 0
                        Else
                            _ARInteger = CInt(reader("ARD_Integer"))
                        End If

                        If reader("ARD_Single") Is DBNull.Value Then
                            _ARSingle = 0
                        Else
                            _ARSingle = CSng(reader("ARD_Single"))
                        End If

                        If reader("ARD_Double") Is DBNull.Value Then
                            _ARDouble = 0
                        Else
                            _ARDouble = CDbl(reader("ARD_Double"))
                        End If

                        If reader("ARD_String") Is DBNull.Value Then
                            _ARString = ""
                        Else
                            _ARString = reader("ARD_String").ToString
                        End If

                        If reader("ARD_Date") Is DBNull.Value Then
                            _ARDate = Date.Today
                        Else
                            _ARDate = CDate(reader("ARD_Date"))
                        End If

                        If reader("ARD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("ARD_Comments").ToString
                        End If

                    Else
                        ' No row matched, so the stamp passed in is kept and everything else is
                        ' reset. This makes the object ready for UpdateNew under that same stamp.
                        _ConnectionString = VesselConnectionString

                        _IsDeleted = False
                        _IsNew = True
                        _LogReportItemStamp = ""
                        _ControlName = ""
                        _DataType = ""
                        _ARBit = False
                        _ARInteger = 0
                        _ARSingle = 0
                        _ARDouble = 0
                        _ARString = ""
                        _ARDate = Date.Today
                        _Comments = ""

                    End If

                    ' The reader is closed before the connection. The Finally block closes the
                    ' connection again, which is harmless because SqlConnection.Close may be
                    ' called more than once.
                    reader.Close()
                    AddNewConn.Close()

                Catch ex As Exception
                    ' The exception is swallowed after the message is shown, so the constructor
                    ' still returns an object. The message caption names this constructor so the
                    ' source can be told apart from the other methods.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    AddNewConn.Close()
                End Try

            End If

        Else

            'Create ItemStamp and AssignedItemStamp
            _ItemStamp = Guid.NewGuid.ToString()

            ' Empty-stamp path: same result as the one-argument constructor, including the fresh
            ' GUID.
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _IsNew = True
            _LogReportItemStamp = ""
            _ControlName = ""
            _DataType = ""
            _ARBit = False
            _ARInteger = 0
            _ARSingle = 0
            _ARDouble = 0
            _ARString = ""
            _ARDate = Date.Today
            _Comments = ""

        End If

    End Sub

    ''' <summary>
    ''' Loads the row matching both the control name and the log report item stamp, the natural key
    ''' for one control's value within one log report. If no row matches, the object becomes a new
    ''' record that keeps both keys and gets a fresh GUID stamp.
    ''' </summary>
    Public Sub New(ControlName As String, LogReportItemStamp As String, VesselConnectionString As String)

        ' Both keys must be non-empty. The non-short-circuit And evaluates both comparisons, which
        ' is harmless for plain string tests. If either key is empty, the object is built as a
        ' blank new record and the passed keys are discarded.
        If ControlName <> "" And LogReportItemStamp <> "" Then
            _ControlName = ControlName
            _LogReportItemStamp = LogReportItemStamp
            _ConnectionString = VesselConnectionString

            ' With keys but no connection string, only the two keys and the connection string are
            ' stored. _ItemStamp stays Nothing and the other fields keep their type defaults.
            If _ConnectionString <> "" Then

                Dim AddNewConnstr As String = _ConnectionString
                Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
                Dim AddNewSQL As String

                ' If several rows share this pair of keys, only the first one the server returns
                ' is loaded. No ORDER BY is given, so which row comes first is not defined by the
                ' query.
                AddNewSQL = "SELECT * FROM MAAdvancedReportsData" &
                " WHERE ARD_ControlName=@ARD_ControlName AND ARD_LogReportItemStamp=@ARD_LogReportItemStamp"

                Dim AddNewCommand As SqlClient.SqlCommand
                AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                AddNewCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                AddNewCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)

                Try
                    AddNewConn.Open()

                    Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                    If reader.Read Then

                        ' The item stamp comes from the row here because the lookup was by name. A
                        ' NULL stamp in the table leaves _ItemStamp empty, and any later Update
                        ' would then match on an empty stamp.
                        If reader("ARD_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("ARD_ItemStamp").ToString
                        End If

                        If reader("ARD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("ARD_IsDeleted"))
                        End If

                        ' ARD_ControlName and ARD_LogReportItemStamp are not copied from the row,
                        ' because they already equal the values used in the WHERE clause.
                        _IsNew = False

                        If reader("ARD_DataType") Is DBNull.Value Then
                            _DataType = ""
                        Else
                            _DataType = reader("ARD_DataType").ToString
                        End If

                        If reader("ARD_Bit") Is DBNull.Value Then
                            _ARBit = False
                        Else
                            _ARBit = CBool(reader("ARD_Bit"))
                        End If

                        If reader("ARD_Integer") Is DBNull.Value Then
                            _ARInteger = 0
                        Else
                            _ARInteger = CInt(reader("ARD_Integer"))
                        End If

                        If reader("ARD_Single") Is DBNull.Value Then
                            _ARSingle = 0
                        Else
                            _ARSingle = CSng(reader("ARD_Single"))
                        End If

                        If reader("ARD_Double") Is DBNull.Value Then
                            _ARDouble = 0
                        Else
                            _ARDouble = CDbl(reader("ARD_Double"))
                        End If

                        If reader("ARD_String") Is DBNull.Value Then
                            _ARString = ""
                        Else
                            _ARString = reader("ARD_String").ToString
                        End If

                        If reader("ARD_Date") Is DBNull.Value Then
                            _ARDate = Date.Today
                        Else
                            _ARDate = CDate(reader("ARD_Date"))
                        End If

                        If reader("ARD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("ARD_Comments").ToString
                        End If

                    Else

                        'Create ItemStamp and AssignedItemStamp
                        _ItemStamp = Guid.NewGuid.ToString()

                        ' Not-found branch: _ControlName and _LogReportItemStamp keep the lookup
                        ' values on purpose, so a following UpdateNew inserts a row that this same
                        ' lookup will find next time.
                        _ConnectionString = VesselConnectionString

                        _IsDeleted = False
                        _IsNew = True
                        _DataType = ""
                        _ARBit = False
                        _ARInteger = 0
                        _ARSingle = 0
                        _ARDouble = 0
                        _ARString = ""
                        _ARDate = Date.Today
                        _Comments = ""

                    End If

                    reader.Close()
                    AddNewConn.Close()

                Catch ex As Exception
                    ' Like the other loaders, it reports and swallows the error. If the failure
                    ' happened before the first read, _ItemStamp may still be Nothing.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_New_3", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    AddNewConn.Close()
                End Try

            End If

        Else

            'Create ItemStamp and AssignedItemStamp
            _ItemStamp = Guid.NewGuid.ToString()

            ' Reached when either key is empty: a blank new record with a fresh GUID, the same as
            ' the one-argument constructor.
            _ConnectionString = VesselConnectionString

            _IsDeleted = False
            _IsNew = True
            _LogReportItemStamp = ""
            _ControlName = ""
            _DataType = ""
            _ARBit = False
            _ARInteger = 0
            _ARSingle = 0
            _ARDouble = 0
            _ARString = ""
            _ARDate = Date.Today
            _Comments = ""

        End If

    End Sub

    ''' <summary>
    ''' Reloads this existing object from the row with the given stamp, using the connection string
    ''' already stored, so it can be called again on the same instance. The not-found and
    ''' empty-stamp paths mirror the two-argument constructor, except that the connection string is
    ''' never replaced.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp

            ' With no stored connection string, only _ItemStamp changes. The other fields keep
            ' whatever values the object held before the call.
            If _ConnectionString <> "" Then

                Dim AddNewConnstr As String = _ConnectionString
                Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
                Dim AddNewSQL As String
                AddNewSQL = "SELECT * FROM MAAdvancedReportsData" &
                " WHERE ARD_ItemStamp=@ARD_ItemStamp"

                Dim AddNewCommand As SqlClient.SqlCommand
                AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

                Try
                    AddNewConn.Open()

                    Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                    If reader.Read Then

                        If reader("ARD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("ARD_IsDeleted"))
                        End If

                        _IsNew = False

                        If reader("ARD_LogReportItemStamp") Is DBNull.Value Then
                            _LogReportItemStamp = ""
                        Else
                            _LogReportItemStamp = reader("ARD_LogReportItemStamp").ToString
                        End If

                        If reader("ARD_ControlName") Is DBNull.Value Then
                            _ControlName = ""
                        Else
                            _ControlName = reader("ARD_ControlName").ToString
                        End If

                        If reader("ARD_DataType") Is DBNull.Value Then
                            _DataType = ""
                        Else
                            _DataType = reader("ARD_DataType").ToString
                        End If

                        If reader("ARD_Bit") Is DBNull.Value Then
                            _ARBit = False
                        Else
                            _ARBit = CBool(reader("ARD_Bit"))
                        End If

                        If reader("ARD_Integer") Is DBNull.Value Then
                            _ARInteger = 0
                        Else
                            _ARInteger = CInt(reader("ARD_Integer"))
                        End If

                        If reader("ARD_Single") Is DBNull.Value Then
                            _ARSingle = 0
                        Else
                            _ARSingle = CSng(reader("ARD_Single"))
                        End If

                        If reader("ARD_Double") Is DBNull.Value Then
                            _ARDouble = 0
                        Else
                            _ARDouble = CDbl(reader("ARD_Double"))
                        End If

                        If reader("ARD_String") Is DBNull.Value Then
                            _ARString = ""
                        Else
                            _ARString = reader("ARD_String").ToString
                        End If

                        If reader("ARD_Date") Is DBNull.Value Then
                            _ARDate = Date.Today
                        Else
                            _ARDate = CDate(reader("ARD_Date"))
                        End If

                        If reader("ARD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("ARD_Comments").ToString
                        End If

                    Else

                        ' The stamp passed in is kept, so the object now stands for an unsaved
                        ' record under that stamp. Values left over from a previous load are
                        ' cleared.
                        _IsDeleted = False
                        _IsNew = True
                        _LogReportItemStamp = ""
                        _ControlName = ""
                        _DataType = ""
                        _ARBit = False
                        _ARInteger = 0
                        _ARSingle = 0
                        _ARDouble = 0
                        _ARString = ""
                        _ARDate = Date.Today
                        _Comments = ""

                    End If

                    reader.Close()
                    AddNewConn.Close()

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    AddNewConn.Close()
                End Try

            End If

        Else

            'Create ItemStamp and AssignedItemStamp
            _ItemStamp = Guid.NewGuid.ToString()

            ' Unlike the constructors, this path does not touch _ConnectionString, so the instance
            ' keeps its database target.
            _IsDeleted = False
            _IsNew = True
            _LogReportItemStamp = ""
            _ControlName = ""
            _DataType = ""
            _ARBit = False
            _ARInteger = 0
            _ARSingle = 0
            _ARDouble = 0
            _ARString = ""
            _ARDate = Date.Today
            _Comments = ""

        End If

    End Sub

    ''' <summary>
    ''' Reloads by control name and log report item stamp on the current instance and its stored
    ''' connection string. It follows the three-argument constructor, with one difference: the stamp
    ''' is cleared before the query runs.
    ''' </summary>
    Public Sub LoadByControlName(ByVal ControlName As String, ByVal LogReportItemStamp As String)

        ' An empty key on either side resets the object to a blank new record with a fresh GUID,
        ' discarding both keys.
        If ControlName <> "" And LogReportItemStamp <> "" Then
            _ControlName = ControlName
            _LogReportItemStamp = LogReportItemStamp

            If _ConnectionString <> "" Then

                Dim AddNewConnstr As String = _ConnectionString
                Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
                Dim AddNewSQL As String

                AddNewSQL = "SELECT * FROM MAAdvancedReportsData" &
                " WHERE ARD_ControlName=@ARD_ControlName AND ARD_LogReportItemStamp=@ARD_LogReportItemStamp"

                Dim AddNewCommand As SqlClient.SqlCommand
                AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                AddNewCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                AddNewCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)

                ' The stamp is cleared before querying, so if opening the connection or reading
                ' fails, the object no longer carries the stamp of a previously loaded row. Update
                ' methods would then match on an empty stamp.
                _ItemStamp = ""

                Try
                    AddNewConn.Open()

                    Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                    ' As in the constructor, ARD_ControlName and ARD_LogReportItemStamp are not
                    ' copied because they equal the lookup keys.
                    If reader.Read Then

                        If reader("ARD_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("ARD_ItemStamp").ToString
                        End If

                        If reader("ARD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(reader("ARD_IsDeleted"))
                        End If

                        _IsNew = False

                        If reader("ARD_DataType") Is DBNull.Value Then
                            _DataType = ""
                        Else
                            _DataType = reader("ARD_DataType").ToString
                        End If

                        If reader("ARD_Bit") Is DBNull.Value Then
                            _ARBit = False
                        Else
                            _ARBit = CBool(reader("ARD_Bit"))
                        End If

                        If reader("ARD_Integer") Is DBNull.Value Then
                            _ARInteger = 0
                        Else
                            _ARInteger = CInt(reader("ARD_Integer"))
                        End If

                        If reader("ARD_Single") Is DBNull.Value Then
                            _ARSingle = 0
                        Else
                            _ARSingle = CSng(reader("ARD_Single"))
                        End If

                        If reader("ARD_Double") Is DBNull.Value Then
                            _ARDouble = 0
                        Else
                            _ARDouble = CDbl(reader("ARD_Double"))
                        End If

                        If reader("ARD_String") Is DBNull.Value Then
                            _ARString = ""
                        Else
                            _ARString = reader("ARD_String").ToString
                        End If

                        If reader("ARD_Date") Is DBNull.Value Then
                            _ARDate = Date.Today
                        Else
                            _ARDate = CDate(reader("ARD_Date"))
                        End If

                        If reader("ARD_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = reader("ARD_Comments").ToString
                        End If

                    Else

                        'Create ItemStamp and AssignedItemStamp
                        _ItemStamp = Guid.NewGuid.ToString()

                        ' New GUID for a new record, while the two keys from the call are kept.
                        ' This mirrors the not-found branch of the three-argument constructor.
                        _IsDeleted = False
                        _IsNew = True
                        _DataType = ""
                        _ARBit = False
                        _ARInteger = 0
                        _ARSingle = 0
                        _ARDouble = 0
                        _ARString = ""
                        _ARDate = Date.Today
                        _Comments = ""

                    End If

                    reader.Close()
                    AddNewConn.Close()

                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_LoadByControlName", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    AddNewConn.Close()
                End Try

            End If

        Else

            'Create ItemStamp and AssignedItemStamp
            _ItemStamp = Guid.NewGuid.ToString()

            _IsDeleted = False
            _IsNew = True
            _LogReportItemStamp = ""
            _ControlName = ""
            _DataType = ""
            _ARBit = False
            _ARInteger = 0
            _ARSingle = 0
            _ARDouble = 0
            _ARString = ""
            _ARDate = Date.Today
            _Comments = ""

        End If

    End Sub

    ''' <summary>
    ''' Inserts this object as a new row. It returns the rows affected by the INSERT (1 on success),
    ''' -1 if a non-deleted row with this stamp already exists, -4 with no connection string, or 0
    ''' if an exception was shown. The optional arguments are only passed on to the export logger.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        Dim ReturnValue As Integer

        ' ReturnValue is an Integer with no initial value, so any path that ends in the Catch
        ' block returns 0. Callers can tell this apart from the negative codes.
        If _ConnectionString <> "" Then

            Dim AddNewConnstr As String = _ConnectionString
            Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
            Dim AddNewSQL As String

            ' Check to see if there is a record already. If there is, exit.
            AddNewSQL = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp AND ARD_IsDeleted='False'"

            ' The duplicate check only counts rows whose ARD_IsDeleted is 'False'. A soft-deleted
            ' row with the same stamp does not block the INSERT, so whether a second row can be
            ' added depends on the table's own constraints.
            Dim AddNewCommand As SqlClient.SqlCommand
            AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

            AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try
                AddNewConn.Open()

                Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                ' Returning -1 leaves _IsNew unchanged and writes no export log entry.
                If reader.Read Then

                    ' Already exists and cannot add again.
                    reader.Close()
                    AddNewConn.Close()
                    ReturnValue = -1 'already exists

                Else
                    reader.Close()

                    ' The INSERT lists no columns, so the parameter order must match the table's
                    ' column order exactly: stamp, deleted flag, log report stamp, control name,
                    ' data type, then bit, integer, single, double, string, date, comments. Adding
                    ' or reordering a column in the table would break this statement or shift
                    ' values into the wrong columns.
                    AddNewSQL = "INSERT INTO MAAdvancedReportsData" &
                 " VALUES (@ARD_ItemStamp, @ARD_IsDeleted, @ARD_LogReportItemStamp, @ARD_ControlName, @ARD_DataType, @ARD_Bit, @ARD_Integer, " &
                 "@ARD_Single, @ARD_Double, @ARD_String, @ARD_Date, @ARD_Comments)"

                    ' A new command is built on the same open connection. The reader was closed
                    ' just above, which the connection needs before it can run another command
                    ' unless multiple active result sets are enabled.
                    AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                    AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    AddNewCommand.Parameters.AddWithValue("@ARD_IsDeleted", _IsDeleted)
                    AddNewCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)
                    AddNewCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                    AddNewCommand.Parameters.AddWithValue("@ARD_DataType", _DataType)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Bit", _ARBit)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Integer", _ARInteger)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Single", _ARSingle)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Double", _ARDouble)
                    AddNewCommand.Parameters.AddWithValue("@ARD_String", _ARString)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Date", _ARDate)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Comments", _Comments)

                    ' ExecuteNonQuery returns the number of rows inserted, normally 1, and that
                    ' count is what this method returns.
                    Dim RC As Integer = AddNewCommand.ExecuteNonQuery
                    AddNewConn.Close()

                    ' Set only after the INSERT succeeds. If it throws, the object stays marked as
                    ' new.
                    _IsNew = False

                    'Record the export log.
                    Dim ExportLog As New clsExportLogger("_clsExMAAdvancedReportsData", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' The export log records the stamp with action code "N", the table's logger
                    ' name and the current DBSystem value. It is written only after a successful
                    ' insert, and the connection has already been closed, so the logger's own work
                    ' is separate from this method's connection.
                    ExportLog.UpdateNewEntry(IsFromExport)

                    ReturnValue = RC

                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs after both the early return of -1 and a successful insert, closing a
                ' connection that may already be closed, which SqlConnection allows.
                AddNewConn.Close()
            End Try

        Else

            ReturnValue = -4 ' no connection string

        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Overwrites the stored row that has this item stamp with the object's values. It returns the
    ''' rows affected, -2 if no row has the stamp, -4 with no connection string, or 0 after an
    ''' exception. Unlike UpdateNew, the existence check does not filter on ARD_IsDeleted, so
    ''' soft-deleted rows can still be edited.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        Dim ReturnValue As Integer

        If _ConnectionString <> "" Then

            Dim AddNewConnstr As String = _ConnectionString
            Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
            Dim AddNewSQL As String

            ' Check to see if there is a record already. If not, exit.
            AddNewSQL = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp"

            Dim AddNewCommand As SqlClient.SqlCommand
            AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

            AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try
                AddNewConn.Open()

                Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                If reader.Read Then
                    ' It already exists, proceed to update it.

                    reader.Close()

                    ' ARD_IsDeleted is not in the SET list, so editing never changes the deleted
                    ' flag. Only UpdateDelete writes it. Setting ARD_ItemStamp to itself leaves
                    ' the key unchanged.
                    AddNewSQL = "UPDATE MAAdvancedReportsData SET ARD_ItemStamp=@ARD_ItemStamp, ARD_LogReportItemStamp=@ARD_LogReportItemStamp, " &
                 "ARD_ControlName=@ARD_ControlName, ARD_DataType=@ARD_DataType, ARD_Bit=@ARD_Bit, ARD_Integer=@ARD_Integer, ARD_Single=@ARD_Single, " &
                 "ARD_Double=@ARD_Double, ARD_String=@ARD_String, ARD_Date=@ARD_Date, ARD_Comments=@ARD_Comments WHERE ARD_ItemStamp=@ARD_ItemStamp"

                    AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                    ' Only one @ARD_ItemStamp parameter is added, and SQL Server binds it to both
                    ' uses in the statement, in the SET list and in the WHERE clause.
                    AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    AddNewCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", _LogReportItemStamp)
                    AddNewCommand.Parameters.AddWithValue("@ARD_ControlName", _ControlName)
                    AddNewCommand.Parameters.AddWithValue("@ARD_DataType", _DataType)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Bit", _ARBit)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Integer", _ARInteger)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Single", _ARSingle)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Double", _ARDouble)
                    AddNewCommand.Parameters.AddWithValue("@ARD_String", _ARString)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Date", _ARDate)
                    AddNewCommand.Parameters.AddWithValue("@ARD_Comments", _Comments)

                    ' RC counts every row that matched the stamp. With one row per stamp it is 1,
                    ' and 0 if the row vanished between the check and the update.
                    Dim RC As Integer = AddNewCommand.ExecuteNonQuery
                    AddNewConn.Close()

                    'Record the export log.
                    Dim ExportLog As New clsExportLogger("_clsExMAAdvancedReportsData", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' Same logging as UpdateNew but with action code "E". It is written only when
                    ' the row existed and the UPDATE ran without throwing, even if RC is 0.
                    ExportLog.UpdateNewEntry(IsFromExport)

                    ReturnValue = RC
                Else
                    ' Doesn't exist, cannot update it.
                    reader.Close()
                    AddNewConn.Close()
                    ' -2 means no row with this stamp was found. No export log entry is written in
                    ' that case.
                    ReturnValue = -2
                End If

            Catch ex As Exception
                ' Errors are reported with a caption naming this method. Because the exception is
                ' swallowed, ReturnValue stays 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                AddNewConn.Close()
            End Try

        Else

            ReturnValue = -4 ' no connection string

        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting ARD_IsDeleted, so the row stays in the table. It returns the
    ''' rows affected, -3 if the stamp is not found, -4 with no connection string, or 0 after an
    ''' exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        Dim ReturnValue As Integer

        If _ConnectionString <> "" Then

            Dim AddNewConnstr As String = _ConnectionString
            Dim AddNewConn As New SqlClient.SqlConnection(AddNewConnstr)
            Dim AddNewSQL As String

            ' Check to see if there is a record already. If not, exit.
            AddNewSQL = "SELECT * FROM MAAdvancedReportsData WHERE ARD_ItemStamp=@ARD_ItemStamp"

            Dim AddNewCommand As SqlClient.SqlCommand
            AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

            AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)

            Try
                AddNewConn.Open()

                Dim reader As SqlClient.SqlDataReader = AddNewCommand.ExecuteReader()
                If reader.Read Then
                    ' It already exists, proceed with deleting it.

                    reader.Close()

                    ' Only the flag changes. The loaders still read the row and report IsDeleted
                    ' True, and UpdateNew's duplicate check ignores it from now on.
                    AddNewSQL = "UPDATE MAAdvancedReportsData SET ARD_IsDeleted=@ARD_IsDeleted WHERE ARD_ItemStamp=@ARD_ItemStamp"

                    AddNewCommand = New SqlClient.SqlCommand(AddNewSQL, AddNewConn)

                    ' The in-memory flag is set before the UPDATE runs, so if ExecuteNonQuery
                    ' throws, the object already reports IsDeleted True even though the database
                    ' was not changed.
                    _IsDeleted = True
                    AddNewCommand.Parameters.AddWithValue("@ARD_ItemStamp", _ItemStamp)
                    AddNewCommand.Parameters.AddWithValue("@ARD_IsDeleted", _IsDeleted)

                    ' The existence check above has no ARD_IsDeleted filter, so deleting an
                    ' already-deleted row runs again, returns 1 and logs again.
                    Dim RC As Integer = AddNewCommand.ExecuteNonQuery
                    AddNewConn.Close()

                    'Record the export log.
                    Dim ExportLog As New clsExportLogger("_clsExMAAdvancedReportsData", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    ' The deletion is logged with action code "D" under the same logger name and
                    ' arguments as the insert and edit paths.
                    ExportLog.UpdateNewEntry(IsFromExport)

                    ReturnValue = RC
                Else
                    ' Doesn't exist, cannot delete it.
                    reader.Close()
                    AddNewConn.Close()
                    ' -3 is the not-found code for deletion, separate from -2 in UpdateEdit, so
                    ' callers can tell which operation failed to find its row.
                    ReturnValue = -3
                End If

            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsData_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                AddNewConn.Close()
            End Try

        Else

            ReturnValue = -4 ' no connection string

        End If

        Return ReturnValue

    End Function

    ''' <summary>
    ''' The class holds no connection or other resource between calls, because each method opens and
    ''' closes its own SqlConnection, so this flag is the only state Dispose touches.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Both managed and finalizer calls end up only setting the flag. There is nothing else to
        ' release, so calling Dispose twice has no further effect.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' The class defines no finalizer, so suppressing finalization changes nothing here, but it
        ' keeps the standard pattern in place if one is added later.
        GC.SuppressFinalize(Me)
    End Sub

End Class
