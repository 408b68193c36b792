''' <summary>
''' Holds one row of the DRStoppages table in memory and moves it to and from the SQL Server
''' database named by the connection string each instance carries. The stamp constructor or Load
''' fills the fields from the row whose DRS_ItemStamp matches, or sets defaults with a fresh GUID
''' stamp. Callers then change properties and call one of the five Update methods. Each Update
''' method re-reads the row by stamp to decide whether its operation applies, runs its INSERT or
''' UPDATE on that same connection, and then records the change through clsExportLogger with a
''' one-letter code. Database errors raised inside a method's Try block are shown in a DevExpress
''' message box rather than thrown, and results come back as row counts or negative codes.
''' </summary>
Public Class clsDRStoppage
    Implements IDisposable

    ''' <summary>
    ''' Key of the row: every query matches DRS_ItemStamp against this value. Blank new records get
    ''' a GUID string, while a load that finds no row clears it to an empty string.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Copied to and from DRS_DRItemItemStamp as plain text. It is blank when that column is null.
    ''' </summary>
    Private _DRItemItemStamp As String
    Private _DRNumber As String
    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String
    ''' <summary>
    ''' Each Update method needs this to be non-empty; when it is empty they skip the database and
    ''' return 0. New records default to "Weather", but a loaded row whose kind is null yields an
    ''' empty string, so such a record cannot be saved until a kind is set.
    ''' </summary>
    Private _StoppageKind As String
    ''' <summary>
    ''' When there is no stored date, this defaults to noon of the current local day.
    ''' </summary>
    Private _StoppageDate As Date
    Private _StoppagePlace As String
    ''' <summary>
    ''' The hours are kept as free text. This class never parses them, checks their range, or
    ''' compares HourFrom with HourTo.
    ''' </summary>
    Private _HourFrom As String
    Private _HourTo As String
    Private _Comments As String
    ''' <summary>
    ''' Soft-delete flag. Only UpdateNew, UpdateDelete and UpdateUnDelete write it to the database;
    ''' UpdateEdit and UpdateEditMaster leave the stored value as it is.
    ''' </summary>
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' True for defaulted records and after a failed or empty load, False once a row has been read.
    ''' No Update method consults it; each one decides from its own fresh SELECT.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Every database call opens a new connection from this string. When it is empty, loading skips
    ''' the database and each Update method returns -4.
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

    Public Property DRItemItemStamp() As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property

    Public Property DRNumber() As String
        Get
            Return _DRNumber
        End Get
        Set(value As String)
            _DRNumber = value
        End Set
    End Property

    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    Public Property StoppageKind() As String
        Get
            Return _StoppageKind
        End Get
        Set(value As String)
            _StoppageKind = value
        End Set
    End Property

    Public Property StoppageDate() As Date
        Get
            Return _StoppageDate
        End Get
        Set(value As Date)
            _StoppageDate = value
        End Set
    End Property

    Public Property StoppagePlace() As String
        Get
            Return _StoppagePlace
        End Get
        Set(value As String)
            _StoppagePlace = value
        End Set
    End Property

    Public Property HourFrom() As String
        Get
            Return _HourFrom
        End Get
        Set(value As String)
            _HourFrom = value
        End Set
    End Property

    Public Property HourTo() As String
        Get
            Return _HourTo
        End Get
        Set(value As String)
            _HourTo = value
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

    ''' <summary>
    ''' Setting this after construction sends every later Update call to another database, because
    ''' no connection is kept between calls.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property


    ''' <summary>
    ''' Builds an unsaved record with a fresh GUID stamp and default values without touching the
    ''' database, so that UpdateNew can later insert it.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)
        _ItemStamp = Guid.NewGuid.ToString
        _DRItemItemStamp = ""
        _DRNumber = ""
        _OwnerVoyageNumber = ""
        _ChartererVoyageNumber = ""
        _StoppageKind = "Weather"
        ' Subtracting the time of day from now gives midnight, and adding 12 hours gives noon.
        ' Called at 15:40, this yields 12:00 of the same day. The same expression supplies the
        ' default date in every other branch of this class.
        _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
        _StoppagePlace = ""
        _HourFrom = ""
        _HourTo = ""
        _Comments = ""
        _IsDeleted = False
        _IsNew = True
        _ConnectionString = VesselConnectionString
    End Sub


    ''' <summary>
    ''' Loads the row with the given stamp, or builds a blank record when the stamp is empty. There
    ''' are three outcomes: a row is found (fields copied, IsNew False), no row is found (defaults,
    ''' stamp cleared, IsNew True), or a database error occurs (message shown, IsNew True).
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' When the connection string is empty, only the stamp and the connection string are
            ' set. The other fields keep their type defaults (Nothing for strings, False for
            ' flags, the minimum Date), and IsNew stays False.
            If ConnectionString <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                ' The stamp is bound as a parameter rather than joined into the SQL text, so its
                ' contents are never parsed as SQL.
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    ' Only the first row returned is copied.
                    If myReader.Read Then
                        ' Each column is tested for DBNull before conversion. Null text becomes an
                        ' empty string, a null date becomes noon today, and a null IsDeleted
                        ' becomes False.
                        If myReader("DRS_DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = myReader("DRS_DRItemItemStamp").ToString
                        End If
                        If myReader("DRS_DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = myReader("DRS_DRNumber").ToString
                        End If
                        If myReader("DRS_OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = myReader("DRS_OwnerVoyageNumber").ToString
                        End If
                        If myReader("DRS_ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = myReader("DRS_ChartererVoyageNumber").ToString
                        End If
                        ' A null kind becomes an empty string, not the "Weather" default that new
                        ' records get, and this then blocks every Update method.
                        If myReader("DRS_StoppageKind") Is DBNull.Value Then
                            _StoppageKind = ""
                        Else
                            _StoppageKind = myReader("DRS_StoppageKind").ToString
                        End If
                        If myReader("DRS_StoppageDate") Is DBNull.Value Then
                            _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        Else
                            ' CDate converts the column value. If it cannot be read as a date, the
                            ' exception lands in the Catch below.
                            _StoppageDate = CDate(myReader("DRS_StoppageDate"))
                        End If
                        If myReader("DRS_StoppagePlace") Is DBNull.Value Then
                            _StoppagePlace = ""
                        Else
                            _StoppagePlace = myReader("DRS_StoppagePlace").ToString
                        End If
                        If myReader("DRS_HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = myReader("DRS_HourFrom").ToString
                        End If
                        If myReader("DRS_HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = myReader("DRS_HourTo").ToString
                        End If
                        If myReader("DRS_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = myReader("DRS_Comments").ToString
                        End If
                        If myReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' CBool turns the bit column into a Boolean. Any non-zero numeric
                            ' value also reads as True.
                            _IsDeleted = CBool(myReader("IsDeleted"))
                        End If
                        ' Only a successful read clears IsNew, which marks the object as matching
                        ' a stored row.
                        _IsNew = False
                    Else
                        ' No row has this stamp. Unlike the empty-stamp branch below, the stamp is
                        ' cleared to an empty string instead of getting a new GUID, so an insert
                        ' would store a blank key unless the caller assigns one.
                        _ItemStamp = ""
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _StoppageKind = "Weather"
                        _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        _StoppagePlace = ""
                        _HourFrom = ""
                        _HourTo = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                Catch ex As Exception
                    ' Errors are shown to the user and not rethrown. The object is returned with
                    ' whatever fields were read before the failure, marked new, so that a save
                    ' finds the stored row and does not overwrite it.
                    _IsNew = True
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' This runs on every path after the connection is created, so the connection
                    ' is released whether the read succeeded, found nothing, or failed.
                    nVesselConnection.Close()
                End Try
            End If
        Else    ' ItemStamp = ""
            ' An empty stamp means a new record. It gets the same defaults as the one-argument
            ' constructor, and no query runs.
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _StoppageKind = "Weather"
            _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
            _StoppagePlace = ""
            _HourFrom = ""
            _HourTo = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Reloads this existing instance in place, with the same three outcomes as the stamp
    ''' constructor, so that one object can be pointed at another row or database. On a database
    ''' error, fields read before the failure keep their new values and the rest keep whatever they
    ''' held before.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With an empty connection string, only the stamp and the connection string change.
            ' Every other field keeps its previous value.
            If ConnectionString <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    ' A hit overwrites every data field from the row, so any unsaved property
                    ' changes on this instance are lost.
                    If myReader.Read Then
                        If myReader("DRS_DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = myReader("DRS_DRItemItemStamp").ToString
                        End If
                        If myReader("DRS_DRNumber") Is DBNull.Value Then
                            _DRNumber = ""
                        Else
                            _DRNumber = myReader("DRS_DRNumber").ToString
                        End If
                        If myReader("DRS_OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = myReader("DRS_OwnerVoyageNumber").ToString
                        End If
                        If myReader("DRS_ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = ""
                        Else
                            _ChartererVoyageNumber = myReader("DRS_ChartererVoyageNumber").ToString
                        End If
                        If myReader("DRS_StoppageKind") Is DBNull.Value Then
                            _StoppageKind = ""
                        Else
                            _StoppageKind = myReader("DRS_StoppageKind").ToString
                        End If
                        If myReader("DRS_StoppageDate") Is DBNull.Value Then
                            _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        Else
                            _StoppageDate = CDate(myReader("DRS_StoppageDate"))
                        End If
                        If myReader("DRS_StoppagePlace") Is DBNull.Value Then
                            _StoppagePlace = ""
                        Else
                            _StoppagePlace = myReader("DRS_StoppagePlace").ToString
                        End If
                        If myReader("DRS_HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = myReader("DRS_HourFrom").ToString
                        End If
                        If myReader("DRS_HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = myReader("DRS_HourTo").ToString
                        End If
                        If myReader("DRS_Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = myReader("DRS_Comments").ToString
                        End If
                        If myReader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(myReader("IsDeleted"))
                        End If
                        _IsNew = False
                    Else
                        ' The stamp is cleared here too, matching the constructor's not-found
                        ' branch.
                        _ItemStamp = ""
                        _DRItemItemStamp = ""
                        _DRNumber = ""
                        _OwnerVoyageNumber = ""
                        _ChartererVoyageNumber = ""
                        _StoppageKind = "Weather"
                        _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
                        _StoppagePlace = ""
                        _HourFrom = ""
                        _HourTo = ""
                        _Comments = ""
                        _IsDeleted = False
                        _IsNew = True
                        _ConnectionString = VesselConnectionString
                    End If
                Catch ex As Exception
                    ' The instance is marked new after a failure, the same way the stamp
                    ' constructor does.
                    _IsNew = True
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    nVesselConnection.Close()
                End Try
            End If
        Else    ' ItemStamp = ""
            ' An empty stamp discards the current contents and turns this instance into a blank
            ' record with a fresh GUID.
            _ItemStamp = Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DRNumber = ""
            _OwnerVoyageNumber = ""
            _ChartererVoyageNumber = ""
            _StoppageKind = "Weather"
            _StoppageDate = DateTime.Now.Add(-DateTime.Now.TimeOfDay).AddHours(12)
            _StoppagePlace = ""
            _HourFrom = ""
            _HourTo = ""
            _Comments = ""
            _IsDeleted = False
            _IsNew = True
            _ConnectionString = VesselConnectionString
        End If

    End Sub


    ''' <summary>
    ''' Inserts the record only when no row has this stamp yet. It returns the rows inserted
    ''' (normally 1), -1 if the stamp already exists, and -4 with no connection string. It returns 0
    ''' when StoppageKind is empty or an exception is caught, because the function then ends without
    ''' Return and VB gives the Integer default.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _StoppageKind <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    ' The existence check doubles as a duplicate guard, so calling this twice for
                    ' the same stamp inserts only once.
                    If Not myReader.Read Then
                        ' The reader must be closed before another command runs on this
                        ' connection, since a connection allows only one open reader unless
                        ' multiple active result sets are enabled.
                        myReader.Close()
                        ' The INSERT has no column list, so the twelve values bind by position.
                        ' They must follow the table's column order exactly, and any change to the
                        ' table's columns breaks this statement.
                        nSQL = "INSERT INTO DRStoppages VALUES (@DRS_ItemStamp, @DRS_DRItemItemStamp, @DRS_DRNumber, @DRS_OwnerVoyageNumber, @DRS_ChartererVoyageNumber, @DRS_StoppageKind, @DRS_StoppageDate, @DRS_StoppagePlace, @DRS_HourFrom, @DRS_HourTo, @DRS_Comments, @IsDeleted)"
                        Dim myCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                        myCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                        myCommand.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)
                        myCommand.Parameters.AddWithValue("@DRS_DRNumber", _DRNumber)
                        myCommand.Parameters.AddWithValue("@DRS_OwnerVoyageNumber", _OwnerVoyageNumber)
                        myCommand.Parameters.AddWithValue("@DRS_ChartererVoyageNumber", _ChartererVoyageNumber)
                        myCommand.Parameters.AddWithValue("@DRS_StoppageKind", _StoppageKind)
                        myCommand.Parameters.AddWithValue("@DRS_StoppageDate", _StoppageDate)
                        myCommand.Parameters.AddWithValue("@DRS_StoppagePlace", _StoppagePlace)
                        myCommand.Parameters.AddWithValue("@DRS_HourFrom", _HourFrom)
                        myCommand.Parameters.AddWithValue("@DRS_HourTo", _HourTo)
                        myCommand.Parameters.AddWithValue("@DRS_Comments", _Comments)
                        myCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim nNumberUpdated As Integer = myCommand.ExecuteNonQuery()
                        ' The connection is closed before logging, so this method holds no
                        ' connection while the logger, which receives only the connection string,
                        ' does its work.
                        nVesselConnection.Close()
                        ' The insert is logged with code "N" against this stamp. The export flag
                        ' and sync file name are passed through unchanged.
                        Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        ExportLogger.UpdateNewEntry(IsFromExport)
                        Return nNumberUpdated
                    Else
                        myReader.Close()
                        nVesselConnection.Close()
                        ' -1 means the row already exists, and nothing is written or logged.
                        Return -1
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Closing a SqlConnection that is already closed has no effect, so this repeat
                    ' Close after the early closes is harmless.
                    nVesselConnection.Close()
                End Try
            End If
        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Overwrites every column except IsDeleted on the row with this stamp. It returns the rows
    ''' changed, -2 if no such row exists, and -4 with no connection string. It returns 0 when the
    ''' kind is empty or an exception is caught.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _StoppageKind <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    ' The update only runs after the row has been confirmed to exist, which lets
                    ' the method return -2 instead of quietly changing nothing.
                    If myReader.Read Then
                        myReader.Close()
                        ' Setting DRS_ItemStamp to the same value it is matched on leaves the key
                        ' as it is. Because IsDeleted is not set, editing a deleted record does
                        ' not restore it.
                        nSQL = "UPDATE DRStoppages SET DRS_ItemStamp=@DRS_ItemStamp, DRS_DRItemItemStamp=@DRS_DRItemItemStamp, DRS_DRNumber=@DRS_DRNumber, DRS_OwnerVoyageNumber=@DRS_OwnerVoyageNumber, DRS_ChartererVoyageNumber=@DRS_ChartererVoyageNumber, DRS_StoppageKind=@DRS_StoppageKind, DRS_StoppageDate=@DRS_StoppageDate, DRS_StoppagePlace=@DRS_StoppagePlace, DRS_HourFrom=@DRS_HourFrom, DRS_HourTo=@DRS_HourTo, DRS_Comments=@DRS_Comments WHERE DRS_ItemStamp=@DRS_ItemStamp"
                        Dim myCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                        myCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                        myCommand.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)
                        myCommand.Parameters.AddWithValue("@DRS_DRNumber", _DRNumber)
                        myCommand.Parameters.AddWithValue("@DRS_OwnerVoyageNumber", _OwnerVoyageNumber)
                        myCommand.Parameters.AddWithValue("@DRS_ChartererVoyageNumber", _ChartererVoyageNumber)
                        myCommand.Parameters.AddWithValue("@DRS_StoppageKind", _StoppageKind)
                        myCommand.Parameters.AddWithValue("@DRS_StoppageDate", _StoppageDate)
                        myCommand.Parameters.AddWithValue("@DRS_StoppagePlace", _StoppagePlace)
                        myCommand.Parameters.AddWithValue("@DRS_HourFrom", _HourFrom)
                        myCommand.Parameters.AddWithValue("@DRS_HourTo", _HourTo)
                        myCommand.Parameters.AddWithValue("@DRS_Comments", _Comments)
                        Dim nNumberUpdated As Integer = myCommand.ExecuteNonQuery()
                        nVesselConnection.Close()
                        ' Edits are logged with code "E", in the same way as inserts.
                        Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        ExportLogger.UpdateNewEntry(IsFromExport)
                        Return nNumberUpdated
                    Else
                        myReader.Close()
                        nVesselConnection.Close()
                        Return -2
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    nVesselConnection.Close()
                End Try
            End If
        Else
            Return -4
        End If

    End Function


	''' <summary>
	''' A narrower edit that writes only the stamp, the parent item stamp, the DR number, both
	''' voyage numbers and the date. Kind, place, hours, comments and IsDeleted stay as stored. It
	''' has the same return codes and logs the same "E" code as UpdateEdit.
	''' </summary>
	Public Function UpdateEditMaster(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

		If _ConnectionString <> "" Then
			' The kind must still be non-empty here, even though this UPDATE does not write it.
			If _StoppageKind <> "" Then
				Dim vConnectionString As String = _ConnectionString
				Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
				Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
				Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
				nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
				Try
					nVesselConnection.Open()
					Dim myReader As SqlClient.SqlDataReader
					myReader = nCommand.ExecuteReader()
					If myReader.Read Then
						myReader.Close()
						' This SET list covers only the shared header columns, so the
						' stoppage-specific fields in the row survive this call.
						nSQL = "UPDATE DRStoppages SET DRS_ItemStamp=@DRS_ItemStamp, DRS_DRItemItemStamp=@DRS_DRItemItemStamp, DRS_DRNumber=@DRS_DRNumber, DRS_OwnerVoyageNumber=@DRS_OwnerVoyageNumber, DRS_ChartererVoyageNumber=@DRS_ChartererVoyageNumber,  DRS_StoppageDate=@DRS_StoppageDate WHERE DRS_ItemStamp=@DRS_ItemStamp"
						Dim myCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
						myCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
						myCommand.Parameters.AddWithValue("@DRS_DRItemItemStamp", _DRItemItemStamp)
						myCommand.Parameters.AddWithValue("@DRS_DRNumber", _DRNumber)
						myCommand.Parameters.AddWithValue("@DRS_OwnerVoyageNumber", _OwnerVoyageNumber)
						myCommand.Parameters.AddWithValue("@DRS_ChartererVoyageNumber", _ChartererVoyageNumber)
						myCommand.Parameters.AddWithValue("@DRS_StoppageDate", _StoppageDate)
						myCommand.Parameters.AddWithValue("@DRS_StoppagePlace", _StoppagePlace)
						Dim nNumberUpdated As Integer = myCommand.ExecuteNonQuery()
						nVesselConnection.Close()
						Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
						ExportLogger.UpdateNewEntry(IsFromExport)
						Return nNumberUpdated
					Else
						myReader.Close()
						nVesselConnection.Close()
						Return -2
					End If
				Catch ex As Exception
					DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Finally
					nVesselConnection.Close()
				End Try
			End If
		Else
			Return -4
		End If

	End Function


	''' <summary>
	''' Soft-deletes the record by setting IsDeleted to True rather than removing the row. It
	''' returns the rows changed, -3 if no row has this stamp, and -4 with no connection string. It
	''' returns 0 when the kind is empty or an exception is caught.
	''' </summary>
	Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _StoppageKind <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    If myReader.Read Then
                        myReader.Close()
                        ' Only the flag is written, so any other unsaved property changes on this
                        ' instance are not stored by this call.
                        nSQL = "UPDATE DRStoppages SET IsDeleted=@IsDeleted WHERE DRS_ItemStamp=@DRS_ItemStamp"
                        Dim myCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                        ' The field is set before binding because the parameter takes its value
                        ' from it, which also leaves the object showing deleted afterwards.
                        _IsDeleted = True
                        myCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                        myCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim nNumberUpdated As Integer = myCommand.ExecuteNonQuery()
                        nVesselConnection.Close()
                        ' Deletes are logged with code "D".
                        Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        ExportLogger.UpdateNewEntry(IsFromExport)
                        Return nNumberUpdated
                    Else
                        myReader.Close()
                        nVesselConnection.Close()
                        Return -3
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    nVesselConnection.Close()
                End Try
            End If
        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Reverses UpdateDelete by setting IsDeleted back to False on the stored row. A missing row
    ''' returns -3, the same code delete uses, so callers cannot tell the two operations apart by
    ''' that code alone.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then
            If _StoppageKind <> "" Then
                Dim vConnectionString As String = _ConnectionString
                Dim nVesselConnection As New SqlClient.SqlConnection(vConnectionString)
                Dim nSQL As String = "SELECT * FROM DRStoppages WHERE DRS_ItemStamp=@DRS_ItemStamp"
                Dim nCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                nCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                Try
                    nVesselConnection.Open()
                    Dim myReader As SqlClient.SqlDataReader
                    myReader = nCommand.ExecuteReader()
                    If myReader.Read Then
                        myReader.Close()
                        nSQL = "UPDATE DRStoppages SET IsDeleted=@IsDeleted WHERE DRS_ItemStamp=@DRS_ItemStamp"
                        Dim myCommand As New SqlClient.SqlCommand(nSQL, nVesselConnection)
                        ' The flag is cleared in memory first so that the bound parameter carries
                        ' False.
                        _IsDeleted = False
                        myCommand.Parameters.AddWithValue("@DRS_ItemStamp", _ItemStamp)
                        myCommand.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                        Dim nNumberUpdated As Integer = myCommand.ExecuteNonQuery()
                        nVesselConnection.Close()
                        ' Restores are logged with code "U".
                        Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        ExportLogger.UpdateNewEntry(IsFromExport)
                        Return nNumberUpdated
                    Else
                        myReader.Close()
                        nVesselConnection.Close()
                        Return -3
                    End If
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    nVesselConnection.Close()
                End Try
            End If
        Else
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Writes an "N" log entry for the current stamp without reading or changing DRStoppages. It
    ''' always passes an empty sync file name and False for the export flag.
    ''' </summary>
    Public Sub ExportAsNew()

        Dim ExportLogger As New clsExportLogger("_clsExDRStoppage", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
        ExportLogger.UpdateNewEntry(False)

    End Sub


#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call so that later calls skip the body.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released inside this check. The class has no disposable fields, because each
        ' method opens and closes its own connection.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' The class declares no finalizer, so this call only completes the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
