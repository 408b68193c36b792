''' <summary>
''' Keeps one row of the DRDocuments table in memory, keyed by a GUID string ItemStamp, and writes
''' it to SQL Server while recording each result in a clsExportLogger entry. A constructor either
''' starts a new record under a fresh GUID or loads an existing row by ItemStamp. UpdateNew inserts,
''' UpdateEdit rewrites the two reference columns, and UpdateDelete sets IsDeleted on the stored
''' row. Each update first runs a SELECT on ItemStamp to choose its branch, then sets Synchronized,
''' SyncFileName and sometimes SyncError on ExportLogger and calls UpdateEditEntry(False). Each
''' update returns a row count on success, a negative code for a known failure, or 0 after an
''' exception.
''' </summary>
Public Class _clsExDRDocument
    Implements IDisposable

	''' <summary>
	''' Passed to clsExportLogger only in the constructors, so setting this property later does not
	''' change which logger entry ExportLogger writes to.
	''' </summary>
	Private _ExportLoggerItemStamp As String
	''' <summary>
	''' Key of the DRDocuments row; every SELECT, INSERT and UPDATE in this class filters on or
	''' writes this value.
	''' </summary>
	Private _ItemStamp As String
	Property ExportLoggerItemStamp() As String
		Get
			Return _ExportLoggerItemStamp
		End Get
		Set(value As String)
			_ExportLoggerItemStamp = value
		End Set
	End Property

	Property ItemStamp() As String
		Get
			Return _ItemStamp
		End Get
		Set(value As String)
			_ItemStamp = value
		End Set
	End Property

	Private _DRItemItemStamp As String
	Property DRItemItemStamp() As String
		Get
			Return _DRItemItemStamp
		End Get
		Set(value As String)
			_DRItemItemStamp = value
		End Set
	End Property

	Private _DocumentItemStamp As String
	Property DocumentItemStamp() As String
		Get
			Return _DocumentItemStamp
		End Get
		Set(value As String)
			_DocumentItemStamp = value
		End Set
	End Property

	Private _IsDeleted As Boolean
	Property IsDeleted() As Boolean
		Get
			Return _IsDeleted
		End Get
		Set(value As Boolean)
			_IsDeleted = value
		End Set
	End Property

	''' <summary>
	''' An empty value makes each Update method skip the database, log "-4" and return -4; changing
	''' it after construction affects the Update methods but not ExportLogger, which keeps the
	''' string it was built with.
	''' </summary>
	Private _ConnectionString As String
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

	''' <summary>
	''' Created in both constructors from the same stamp and connection string; the Update methods
	''' report through it and never replace it.
	''' </summary>
	Public ExportLogger As clsExportLogger

	'
	' New
	'
	Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String)
		' The New sub creates and returns a *new* ExDRDocument object

		ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

		_ExportLoggerItemStamp = ExportLoggerItemStamp
		' A new GUID string such as 36 hex-and-hyphen characters gives UpdateNew a key that its
		' existence check will normally not find.
		_ItemStamp = System.Guid.NewGuid.ToString
		_DRItemItemStamp = DRItemItemStamp
		_DocumentItemStamp = DocumentItemStamp
		_IsDeleted = False
		_ConnectionString = VesselConnectionString

	End Sub


	''
	'' Retrieve
	''
	Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String)
		' The New sub retrieves and returns an *existing* DRDocument object based on Itemstamp Parameter

		ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

		' An empty ItemStamp is treated as a request for a new record and jumps to the Else
		' branch, which generates a GUID instead of querying.
		If ItemStamp <> "" Then
			_ExportLoggerItemStamp = ExportLoggerItemStamp
			_ConnectionString = VesselConnectionString
			_ItemStamp = ItemStamp
			'
			' Continue (get DataReader from database)
			'
			If _ConnectionString <> "" Then
				Dim connection_string As String
				connection_string = _ConnectionString
				Dim oMySQL_Connection As New SqlClient.SqlConnection(connection_string)
				Dim query As String = "SELECT * FROM DRDocuments WHERE ItemStamp=@ItemStamp"
				Dim oMySQL_Command As New SqlClient.SqlCommand(query, oMySQL_Connection)
				oMySQL_Command.Parameters.AddWithValue("@ItemStamp", ItemStamp)
				Try
					oMySQL_Connection.Open()
					Dim myDataReader As SqlClient.SqlDataReader
					myDataReader = oMySQL_Command.ExecuteReader()
					' Only the first matching row is read; DBNull columns become "" or False so
					' callers never receive DBNull.
					If myDataReader.Read() Then
						If IsDBNull(myDataReader.Item("DRItemItemStamp")) Then
							_DRItemItemStamp = ""
						Else
							_DRItemItemStamp = myDataReader.Item("DRItemItemStamp").ToString
						End If
						If IsDBNull(myDataReader.Item("DocumentItemStamp")) Then
							_DocumentItemStamp = ""
						Else
							_DocumentItemStamp = myDataReader.Item("DocumentItemStamp").ToString
						End If
						If IsDBNull(myDataReader.Item("IsDeleted")) Then
							_IsDeleted = False
						Else
							' CBool turns the stored bit into True or False.
							_IsDeleted = CBool(myDataReader.Item("IsDeleted"))
						End If
					Else
						' No row found: defaults are set as for a new record, but the caller's
						' ItemStamp is kept, so a later UpdateNew would insert under that stamp.
						_DRItemItemStamp = ""
						_DocumentItemStamp = ""
						_IsDeleted = False
						_ConnectionString = VesselConnectionString
					End If
					myDataReader.Close()
					oMySQL_Connection.Close()
				Catch ex As Exception
					' The error is only shown, and construction still completes; fields already
					' read before the failure keep their values.
					DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRDocument_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Finally
					oMySQL_Connection.Dispose()
				End Try
			End If
		Else
			_ExportLoggerItemStamp = ExportLoggerItemStamp
			_ItemStamp = System.Guid.NewGuid.ToString
			_DRItemItemStamp = ""
			_DocumentItemStamp = ""
			_IsDeleted = False
			_ConnectionString = VesselConnectionString
			Exit Sub
		End If

	End Sub


	'
	' UpdateNew
	'
	Public Function UpdateNew(SyncFileName As String) As Integer
		' Return codes: insert row count on success, -1 if the ItemStamp already exists, -4 for an
		' empty connection string, 0 after an exception.
		If _ConnectionString <> "" Then
			Dim connection_string As String
			connection_string = ConnectionString
			Dim oMySQL_Connection As New SqlClient.SqlConnection(connection_string)
			Dim query As String = "SELECT * FROM DRDocuments WHERE ItemStamp = @ItemStamp"
			Dim oMySQL_Command As New SqlClient.SqlCommand(query, oMySQL_Connection)
			oMySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
			Try
				oMySQL_Connection.Open()
				Dim myDataReader As SqlClient.SqlDataReader
				myDataReader = oMySQL_Command.ExecuteReader()
				' If ItemStamp does not exist in IXNOVO_EDRS database DRDocuments table then issue INSERT command
				If Not myDataReader.Read() Then
					' The reader must be closed before another command runs on the same
					' connection, because a SqlConnection without multiple active result sets
					' allows one open reader at a time.
					myDataReader.Close()
					' No column list is given, so the four values must match the table's column
					' order: ItemStamp, DRItemItemStamp, DocumentItemStamp, IsDeleted.
					query = "INSERT INTO DRDocuments " &
								"VALUES " &
								"(" &
									"@ItemStamp, " &
									"@DRItemItemStamp, " &
									"@DocumentItemStamp, " &
									"@IsDeleted" &
								")"
					Dim myCommand2 As New SqlClient.SqlCommand(query, oMySQL_Connection)
					myCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
					myCommand2.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
					myCommand2.Parameters.AddWithValue("@DocumentItemStamp", _DocumentItemStamp)
					myCommand2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
					Dim RowCount As Integer
					RowCount = myCommand2.ExecuteNonQuery
					oMySQL_Connection.Close()
					' Update ExportLogger Synchronized field to "Y", the export has been created
					ExportLogger.Synchronized = "Y"
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return RowCount
				Else
					myDataReader.Close()
					oMySQL_Connection.Close()
					' SyncError holds the return code as text, so "-1" in the log matches the -1
					' returned below.
					ExportLogger.Synchronized = "Err"
					ExportLogger.SyncError = CStr(-1)
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return -1 ' Err: already done
				End If
			Catch ex As Exception
				' After an exception an error log entry is written and the function returns 0.
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRDocument_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
				ExportLogger.Synchronized = "Err"
				ExportLogger.SyncError = ex.Message
				ExportLogger.SyncFileName = SyncFileName
				ExportLogger.UpdateEditEntry(False)
				Return 0
			Finally
				oMySQL_Connection.Dispose()
			End Try
		Else ' bad connection string
			ExportLogger.Synchronized = "Err"
			ExportLogger.SyncError = CStr(-4)
			ExportLogger.SyncFileName = SyncFileName
			ExportLogger.UpdateEditEntry(False)
			Return -4
		End If

	End Function


	'
	' UpdateEdit
	'
	Public Function UpdateEdit(SyncFileName As String) As Integer
		' Return codes: update row count on success, -2 if the ItemStamp is not in the table, -4
		' for an empty connection string, 0 after an exception.
		If _ConnectionString <> "" Then
			Dim connection_string As String
			connection_string = ConnectionString
			Dim oMySQL_Connection As New SqlClient.SqlConnection(connection_string)
			Dim query As String = "SELECT * FROM DRDocuments WHERE ItemStamp=@ItemStamp"
			Dim oMySQL_Command As New SqlClient.SqlCommand(query, oMySQL_Connection)
			oMySQL_Command.Parameters.AddWithValue("@ItemStamp", ItemStamp)
			Try
				oMySQL_Connection.Open()
				Dim myDataReader As SqlClient.SqlDataReader
				myDataReader = oMySQL_Command.ExecuteReader()
				' If ItemStamp exists in IXNOVO_EDRS database then issue UPDATE command
				If myDataReader.Read() Then
					myDataReader.Close()
					' Only the two reference stamps change; IsDeleted is not written here, so an
					' edit leaves a deleted flag as stored.
					query = "UPDATE DRDocuments SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DocumentItemStamp=@DocumentItemStamp WHERE ItemStamp=@ItemStamp"
					Dim myCommand3 As New SqlClient.SqlCommand(query, oMySQL_Connection)
					myCommand3.Parameters.AddWithValue("@ItemStamp", ItemStamp)
					myCommand3.Parameters.AddWithValue("@DRItemItemStamp", DRItemItemStamp)
					myCommand3.Parameters.AddWithValue("@DocumentItemStamp", DocumentItemStamp)
					Dim RowCount As Integer
					RowCount = myCommand3.ExecuteNonQuery
					oMySQL_Connection.Close()
					' On success SyncError is not written, so the logger entry keeps whatever
					' SyncError it already held.
					ExportLogger.Synchronized = "Y"
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return RowCount
				Else
					myDataReader.Close()
					oMySQL_Connection.Close()
					ExportLogger.Synchronized = "Err"
					ExportLogger.SyncError = CStr(-2)
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return -2 'Not in the IXNOVO_EDRS database table, ERROR!!!!
				End If
			Catch ex As Exception
				' After an exception an error log entry is written and the function returns 0.
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRDocument_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
				ExportLogger.Synchronized = "Err"
				ExportLogger.SyncError = ex.Message
				ExportLogger.SyncFileName = SyncFileName
				ExportLogger.UpdateEditEntry(False)
				Return 0
			Finally
				oMySQL_Connection.Dispose()
			End Try
		Else ' bad connection string
			ExportLogger.Synchronized = "Err"
			ExportLogger.SyncError = CStr(-4)
			ExportLogger.SyncFileName = SyncFileName
			ExportLogger.UpdateEditEntry(False)
			Return -4
		End If
	End Function


	'
	' UpdateDelete
	'
	Public Function UpdateDelete(SyncFileName As String) As Integer
		' Deletion only sets IsDeleted on the stored row, which stays in the table. Return codes:
		' row count on success, -3 if the ItemStamp is missing, -4 for an empty connection string,
		' 0 after an exception.
		If _ConnectionString <> "" Then
			Dim connection_string As String
			connection_string = ConnectionString
			Dim oMySQL_Connection As New SqlClient.SqlConnection(connection_string)
			Dim query As String = "SELECT * FROM DRDocuments WHERE ItemStamp = @ItemStamp"
			Dim oMySQL_Command As New SqlClient.SqlCommand(query, oMySQL_Connection)
			oMySQL_Command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
			Try
				oMySQL_Connection.Open()
				Dim myDataReader As SqlClient.SqlDataReader
				myDataReader = oMySQL_Command.ExecuteReader()
				' If ItemStamp does not exist in IXNOVO_EDRS database then we cannot DELETE it
				If myDataReader.Read Then
					myDataReader.Close()
					query = "UPDATE DRDocuments SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
					Dim myCommand2 As New SqlClient.SqlCommand(query, oMySQL_Connection)
					myCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
					' True is always sent regardless of the in-memory _IsDeleted. For example,
					' deleting an existing stamp affects one row and returns 1 with Synchronized
					' "Y", while a missing stamp returns -3 with SyncError "-3".
					myCommand2.Parameters.AddWithValue("@IsDeleted", True)
					Dim RowCount As Integer
					RowCount = myCommand2.ExecuteNonQuery
					' Set once the update has run, so this object matches the row. It is only set
					' when the row exists.
					_IsDeleted = True
					oMySQL_Connection.Close()
					ExportLogger.Synchronized = "Y"
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return RowCount
				Else
					myDataReader.Close()
					oMySQL_Connection.Close()
					ExportLogger.Synchronized = "Err"
					ExportLogger.SyncError = CStr(-3)
					ExportLogger.SyncFileName = SyncFileName
					ExportLogger.UpdateEditEntry(False)
					Return -3 ' not in database
				End If
			Catch ex As Exception
				' After an exception an error log entry is written and the function returns 0.
				DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExDRDocument_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
				ExportLogger.Synchronized = "Err"
				ExportLogger.SyncError = ex.Message
				ExportLogger.SyncFileName = SyncFileName
				ExportLogger.UpdateEditEntry(False)
				Return 0
			Finally
				oMySQL_Connection.Dispose()
			End Try
		Else ' bad connection string
			ExportLogger.Synchronized = "Err"
			ExportLogger.SyncError = CStr(-4)
			ExportLogger.SyncFileName = SyncFileName
			ExportLogger.UpdateEditEntry(False)
			Return -4
		End If

	End Function

	' IDisposable
	Private disposedValue As Boolean = False        ' To detect redundant calls

	''' <summary>
	''' Holds no resources of its own; each method opens and disposes its own connection, so this
	''' only marks the object as disposed.
	''' </summary>
	Protected Overridable Sub Dispose(disposing As Boolean)
		If Not Me.disposedValue Then
		End If
		Me.disposedValue = True
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub

End Class
