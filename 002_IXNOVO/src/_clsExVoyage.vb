' Holds one row of the Voyages table in memory and pushes it to the database named by its
' connection string, recording the outcome of each push on an export logger. A constructor either
' fills fresh defaults with a new GUID item stamp or loads an existing row by its item stamp. The
' properties let the caller change the fields before calling UpdateNew, UpdateEdit or
' UpdateDelete. Each of these opens its own connection, checks for the row with a SELECT, and
' writes with a parameterized INSERT or UPDATE. It then sets Synchronized, SyncFileName and, on
' failure, SyncError on ExportLogger before calling UpdateEditEntry(False), and returns a negative
' code when the write is refused.
Imports System.Data.SqlClient

Public Class _clsExVoyage
    Implements IDisposable

    ''' <summary>
    ''' Both constructors build this from the logger stamp and the vessel connection string, and
    ''' every Update method writes its sync status to it, so it exists before any of them runs.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' ItemStamp is the key used to find the Voyages row in the loading constructor, UpdateEdit and
    ''' UpdateDelete, while UpdateNew checks for duplicates by VoyageNo plus VoyageOwner instead.
    ''' </summary>
    Private _ExportLoggerItemStamp, _ItemStamp, _VoyageNo, _VoyageOwner As String
    Private _DateBegin, _DateEnd As Date
    Private _HourBegin, _HourEnd, _PlaceBegin, _PlaceEnd, _Remarks As String
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' An empty value makes every Update method skip the database and return -4.
    ''' </summary>
    Private _ConnectionString As String

    Public Property ExportLoggerItemStamp As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property VoyageNo As String
        Get
            Return _VoyageNo
        End Get
        Set(ByVal value As String)
            _VoyageNo = value
        End Set
    End Property
    Public Property VoyageOwner As String
        Get
            Return _VoyageOwner
        End Get
        Set(ByVal value As String)
            _VoyageOwner = value
        End Set
    End Property
    Public Property DateBegin As Date
        Get
            Return _DateBegin
        End Get
        Set(ByVal value As Date)
            _DateBegin = value
        End Set
    End Property
    Public Property DateEnd As Date
        Get
            Return _DateEnd
        End Get
        Set(ByVal value As Date)
            _DateEnd = value
        End Set
    End Property
    Public Property HourBegin As String
        Get
            Return _HourBegin
        End Get
        Set(ByVal value As String)
            _HourBegin = value
        End Set
    End Property
    Public Property HourEnd As String
        Get
            Return _HourEnd
        End Get
        Set(ByVal value As String)
            _HourEnd = value
        End Set
    End Property
    Public Property PlaceBegin As String
        Get
            Return _PlaceBegin
        End Get
        Set(ByVal value As String)
            _PlaceBegin = value
        End Set
    End Property
    Public Property PlaceEnd As String
        Get
            Return _PlaceEnd
        End Get
        Set(ByVal value As String)
            _PlaceEnd = value
        End Set
    End Property
    Public Property Remarks As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Starts a voyage that is not yet stored: the fields get the same defaults a missing row gets
    ''' in the loading constructor, ready for UpdateNew.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID string becomes the stamp that UpdateNew inserts and that later edits and
        ' deletes look up.
        _ItemStamp = System.Guid.NewGuid.ToString()
        _VoyageNo = ""
        ' The owner defaults to the literal "Owner" rather than to an empty string, here and
        ' wherever a row or column is missing.
        _VoyageOwner = "Owner"
        _DateBegin = Date.Today
        _DateEnd = Date.Today
        _HourBegin = ""
        _HourEnd = ""
        _PlaceBegin = ""
        _PlaceEnd = ""
        _Remarks = ""
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Loads the voyage with the given item stamp; an empty stamp falls through to the same
    ''' defaults as the two-argument constructor, including a new GUID.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        Dim SQL As String

        Dim Connection As SqlConnection
        Dim Command1 As SqlCommand

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)
        ' Only a non-empty stamp is looked up, and it is kept even when no row matches, so a later
        ' UpdateNew would insert under that stamp.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With a stamp but an empty connection string, only the stamp, logger stamp and
            ' connection string are set; the other fields keep their type defaults (Nothing for
            ' strings, the earliest Date value for dates, False).
            If ConnectionString <> "" Then
                SQL = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
                Connection = New SqlConnection(ConnectionString)
                Command1 = New SqlCommand(SQL, Connection)
                Command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    Connection.Open()

                    Dim myReader As SqlDataReader
                    myReader = Command1.ExecuteReader()
                    ' Only the first matching row is read, and each DBNull column falls back to
                    ' the default the new-voyage constructor uses.
                    If myReader.Read = True Then
                        If myReader.Item("VoyageNo") Is System.DBNull.Value Then _VoyageNo = "" Else _VoyageNo = myReader.Item("VoyageNo").ToString
                        If myReader.Item("VoyageOwner") Is System.DBNull.Value Then _VoyageOwner = "Owner" Else _VoyageOwner = myReader.Item("VoyageOwner").ToString
                        ' Dates and IsDeleted are assigned straight from the column object through
                        ' implicit conversion, while the text columns go through ToString.
                        If myReader.Item("DateBegin") Is System.DBNull.Value Then _DateBegin = Date.Today Else _DateBegin = myReader.Item("DateBegin")
                        If myReader.Item("DateEnd") Is System.DBNull.Value Then _DateEnd = Date.Today Else _DateEnd = myReader.Item("DateEnd")
                        If myReader.Item("HourBegin") Is System.DBNull.Value Then _HourBegin = "" Else _HourBegin = myReader.Item("HourBegin").ToString
                        If myReader.Item("HourEnd") Is System.DBNull.Value Then _HourEnd = "" Else _HourEnd = myReader.Item("HourEnd").ToString
                        If myReader.Item("PlaceBegin") Is System.DBNull.Value Then _PlaceBegin = "" Else _PlaceBegin = myReader.Item("PlaceBegin").ToString
                        If myReader.Item("PlaceEnd") Is System.DBNull.Value Then _PlaceEnd = "" Else _PlaceEnd = myReader.Item("PlaceEnd").ToString
                        If myReader.Item("Remarks") Is System.DBNull.Value Then _Remarks = "" Else _Remarks = myReader.Item("Remarks").ToString
                        If myReader.Item("IsDeleted") Is System.DBNull.Value Then _IsDeleted = False Else _IsDeleted = myReader.Item("IsDeleted")
                    Else
                        _VoyageNo = ""
                        _VoyageOwner = "Owner"
                        _DateBegin = Date.Today
                        _DateEnd = Date.Today
                        _HourBegin = ""
                        _HourEnd = ""
                        _PlaceBegin = ""
                        _PlaceEnd = ""
                        _Remarks = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    myReader.Close()

                    Connection.Close()
                Catch ex As Exception
                    ' The error is shown to the user and not rethrown, so the caller still gets an
                    ' object holding whatever fields were set before the failure.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExVoyage_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Runs on both the normal and the error path, so the connection is released
                    ' even when Close was never reached.
                    Connection.Dispose()
                End Try
            End If
            ' Leaving here keeps the default block below, which would replace the stamp with a new
            ' GUID, for the empty-stamp case only.
            Exit Sub
        End If

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        _ItemStamp = System.Guid.NewGuid.ToString()
        _VoyageNo = ""
        _VoyageOwner = "Owner"
        _DateBegin = Date.Today
        _DateEnd = Date.Today
        _HourBegin = ""
        _HourEnd = ""
        _PlaceBegin = ""
        _PlaceEnd = ""
        _Remarks = ""
        _IsDeleted = False
        _ConnectionString = VesselConnectionString
    End Sub
    ''' <summary>
    ''' Inserts this voyage unless a row with the same VoyageNo and VoyageOwner exists. Returns the
    ''' inserted row count (1 on success), -1 for a duplicate, -4 without a connection string, or 0
    ''' after an exception, since the function then ends without a Return and yields the Integer
    ''' default.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        Dim SQL As String

        Dim Connection As SqlConnection
        Dim Command1 As SqlCommand

        Dim Exists As Boolean
        Dim Result As Integer

        '----- Vessel
        If ConnectionString <> "" Then
            ' The duplicate check uses number and owner, not the item stamp, so two objects with
            ' different GUIDs cannot both be inserted for the same voyage. Example: with VoyageNo
            ' "12" and owner "Owner" already stored, a second object with those values gets -1 and
            ' no insert.
            SQL = "SELECT * FROM Voyages WHERE VoyageNo=@VoyageNo AND VoyageOwner=@VoyageOwner"
            Connection = New SqlConnection(ConnectionString)
            Command1 = New SqlCommand(SQL, Connection)

            Command1.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
            Command1.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)

            Try
                Connection.Open()

                Dim myReader As SqlDataReader
                myReader = Command1.ExecuteReader()
                ' Any matching row counts as a duplicate, including one whose IsDeleted is True.
                If myReader.Read = True Then
                    Connection.Close()

                    Exists = True
                    Result = -1
                    ' The numeric code itself is stored as SyncError, so the logger entry holds -1
                    ' rather than a message.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = Result
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    ' The reader must be closed before Command2 runs on the same connection,
                    ' because a connection can have only one open reader.
                    myReader.Close()

                    ' The VALUES list names no columns, so the eleven parameters must follow the
                    ' column order of the Voyages table exactly; a different column count or order
                    ' makes the insert fail or put values in the wrong columns.
                    SQL = "INSERT INTO Voyages VALUES (@ItemStamp, @VoyageNo, @VoyageOwner, @DateBegin, @DateEnd, @HourBegin, @HourEnd, @PlaceBegin, @PlaceEnd, @Remarks, @IsDeleted)"
                    Dim Command2 = New SqlCommand(SQL, Connection)
                    Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Command2.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
                    Command2.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
                    Command2.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    Command2.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    Command2.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    Command2.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    Command2.Parameters.AddWithValue("@PlaceBegin", _PlaceBegin)
                    Command2.Parameters.AddWithValue("@PlaceEnd", _PlaceEnd)
                    Command2.Parameters.AddWithValue("@Remarks", _Remarks)
                    Command2.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Result = Command2.ExecuteNonQuery()

                    Connection.Close()

                    ' On success SyncError is not set; only Synchronized and the file name change.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                End If
            Catch ex As Exception
                ' The error is shown, then logged with the exception text as SyncError instead of
                ' a numeric code.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExVoyage_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Dispose()
            End Try
        Else
            ' Nothing touches the database on this path; the -4 code is only logged and returned.
            Exists = True
            Result = -4
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = Result
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return Result
        End If
    End Function
    ''' <summary>
    ''' Overwrites the stored row that has this object's item stamp with the current field values.
    ''' Returns the UPDATE's row count, -2 when no row has the stamp, -4 without a connection
    ''' string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        Dim SQL As String

        Dim Connection As SqlConnection
        Dim Command1 As SqlCommand

        Dim Exists As Boolean
        Dim Result As Integer

        '----- Vessel
        If ConnectionString <> "" Then
            SQL = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
            Connection = New SqlConnection(ConnectionString)
            Command1 = New SqlCommand(SQL, Connection)

            Command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Connection.Open()

                Dim myReader As SqlDataReader
                myReader = Command1.ExecuteReader()
                If myReader.Read = True Then
                    myReader.Close()

                    ' IsDeleted is absent from the SET list, so an edit neither marks nor restores
                    ' a soft-deleted row; only UpdateDelete changes that column. Setting ItemStamp
                    ' to the value it is matched on leaves the key as it was.
                    SQL = "UPDATE Voyages SET ItemStamp=@ItemStamp, VoyageNo=@VoyageNo, VoyageOwner=@VoyageOwner, DateBegin=@DateBegin, DateEnd=@DateEnd, HourBegin=@HourBegin, HourEnd=@HourEnd, PlaceBegin=@PlaceBegin, PlaceEnd=@PlaceEnd, Remarks=@Remarks WHERE ItemStamp=@ItemStamp"
                    Dim Command2 = New SqlCommand(SQL, Connection)
                    Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    Command2.Parameters.AddWithValue("@VoyageNo", _VoyageNo)
                    Command2.Parameters.AddWithValue("@VoyageOwner", _VoyageOwner)
                    Command2.Parameters.AddWithValue("@DateBegin", _DateBegin)
                    Command2.Parameters.AddWithValue("@DateEnd", _DateEnd)
                    Command2.Parameters.AddWithValue("@HourBegin", _HourBegin)
                    Command2.Parameters.AddWithValue("@HourEnd", _HourEnd)
                    Command2.Parameters.AddWithValue("@PlaceBegin", _PlaceBegin)
                    Command2.Parameters.AddWithValue("@PlaceEnd", _PlaceEnd)
                    Command2.Parameters.AddWithValue("@Remarks", _Remarks)
                    ' ExecuteNonQuery reports the rows matched by the stamp, normally 1.
                    Result = Command2.ExecuteNonQuery()

                    Connection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    Connection.Close()

                    Exists = True
                    ' Editing a voyage that was never inserted is logged as an error rather than
                    ' turned into an insert.
                    Result = -2
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = Result
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExVoyage_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Dispose()
            End Try
        Else
            Exists = True
            Result = -4
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = Result
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return Result
        End If
    End Function
    ''' <summary>
    ''' Marks the row with this item stamp as deleted by setting IsDeleted to True, leaving the row
    ''' in the table. Returns the UPDATE's row count, -3 when no row has the stamp, -4 without a
    ''' connection string, or 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        Dim SQL As String

        Dim Connection As SqlConnection
        Dim Command1 As SqlCommand

        Dim Exists As Boolean
        Dim Result As Integer

        '----- Vessel
        If ConnectionString <> "" Then
            SQL = "SELECT * FROM Voyages WHERE ItemStamp=@ItemStamp"
            Connection = New SqlConnection(ConnectionString)
            Command1 = New SqlCommand(SQL, Connection)

            Command1.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                Connection.Open()

                Dim myReader As SqlDataReader
                myReader = Command1.ExecuteReader()
                If myReader.Read = True Then
                    myReader.Close()

                    SQL = "UPDATE Voyages SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim Command2 = New SqlCommand(SQL, Connection)
                    Command2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' True is written regardless of the object's current IsDeleted value.
                    Command2.Parameters.AddWithValue("@IsDeleted", True)
                    Result = Command2.ExecuteNonQuery()
                    ' The object's own flag is set once the update has run, so it matches the row.
                    _IsDeleted = True

                    Connection.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                Else
                    ' With no matching row, the object's own IsDeleted flag stays as it was.
                    Connection.Close()

                    Exists = True
                    Result = -3
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = Result
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return Result
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExVoyage_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            Finally
                Connection.Dispose()
            End Try
        Else
            Exists = True
            Result = -4
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = Result
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return Result
        End If
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose only records that it has run; each Update method already disposes its own
        ' connection in its Finally block.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector that no finalizer needs to run for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
