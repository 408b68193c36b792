' Loads, inserts, edits and soft-deletes one row of the DocumentsSingle table, keyed by ItemStamp,
' through SqlClient. An instance is filled from the row with a given stamp, either by the reading
' constructor or by Load. Without a stamp it starts as a fresh record under a new GUID. The caller
' then picks UpdateNew, UpdateEdit or UpdateDelete; each first runs a SELECT to see whether the
' stamp exists, and after a successful write it creates a clsExportLogger entry. Negative results
' show which check stopped the write: -1 means the stamp is already present, -2 and -3 mean it is
' missing, and -4 means there is no connection string.
Imports System.Data.SqlClient

''' <summary>
''' Holds one document row in memory. Each property matches a column of the same name, with two
''' exceptions: DocumentFileGhost is never written to the table, and DocumentFilePath holds the
''' DocumentPathFile column's value.
''' </summary>
Public Class clsDocumentSingle
    Implements IDisposable

    ''' <summary>
    ''' Backing field for DocumentFilePath; the SQL code reads and saves it directly as the
    ''' DocumentPathFile column, without going through the property.
    ''' </summary>
    Private _DocumentPathFile As String

    ''' <summary>
    ''' Every SELECT, UPDATE and INSERT in this class filters or writes by this value, so changing
    ''' it after a load makes later updates target a different row.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property OwnerItemStamp As String
    Public Property GenerationDateTime As Date
    ''' <summary>
    ''' VersionNumber and VersionCount are kept as strings: a non-null column value becomes text
    ''' through ToString, and a null one becomes "".
    ''' </summary>
    Public Property VersionNumber As String
    Public Property VersionCount As String
    Public Property VersionDate As Date
    Public Property DocumentDescription As String
    Public Property AddedBy As String
    Public Property DocumentFile As String
    ''' <summary>
    ''' Copy of DocumentFile taken when a row is read, and empty for fresh records. UpdateEdit
    ''' compares the two to choose the flag it passes to the export logger, so it has to stay
    ''' untouched between the load and the edit.
    ''' </summary>
    Public Property DocumentFileGhost As String
    Public Property DocumentFilePath As String
        Get
            Return _DocumentPathFile
        End Get
        Set(value As String)
            _DocumentPathFile = value
        End Set
    End Property
    Public Property DocumentPath As String
    ''' <summary>
    ''' ExpiryDate is never left empty: a fresh or unmatched record gets Date.Today, and a null
    ''' column gets Date.Now.
    ''' </summary>
    Public Property IsExpiryDate As Boolean
    Public Property ExpiryDate As Date
    ''' <summary>
    ''' Only UpdateDelete writes this column; UpdateEdit's statement leaves it as it is.
    ''' </summary>
    Public Property IsDeleted As Boolean
    ''' <summary>
    ''' True for records not found in the table. None of the Update methods read it, so choosing
    ''' between UpdateNew and UpdateEdit is left to the caller.
    ''' </summary>
    Public Property IsNew As Boolean
    ''' <summary>
    ''' When this is empty every database step is skipped: the reading constructor and Load query
    ''' nothing, and each Update method returns -4.
    ''' </summary>
    Public Property ConnectionString As String


    ''' <summary>
    ''' Builds a fresh record without touching the database. A new GUID becomes ItemStamp, strings
    ''' start empty, dates start at now or today, and IsNew is True so the record is ready for
    ''' UpdateNew.
    ''' </summary>
    Public Sub New(VesselConnectionString As String)

        ' Guid.NewGuid.ToString gives the 36-character hyphenated form, which becomes the key for
        ' the later INSERT.
        _ItemStamp = Guid.NewGuid.ToString
        _OwnerItemStamp = ""
        _GenerationDateTime = Date.Now
        _VersionNumber = ""
        _VersionCount = ""
        _VersionDate = Date.Today
        _DocumentDescription = ""
        _AddedBy = ""
        _DocumentFile = ""
        _DocumentFileGhost = ""
        _DocumentPathFile = ""
        _DocumentPath = ""
        _IsExpiryDate = False
        _ExpiryDate = Date.Today
        _IsDeleted = False
        _IsNew = True

        ' Only stored here; no connection is opened.
        _ConnectionString = VesselConnectionString

    End Sub

    ''' <summary>
    ''' Reads the row whose ItemStamp equals the given stamp. If the row is found, every field is
    ''' filled and IsNew is cleared. If it is not found, the given stamp is kept, the other fields
    ''' are reset and IsNew is set, so a later UpdateNew inserts under that same stamp. An empty
    ''' stamp behaves like the one-argument constructor and gets a new GUID.
    ''' </summary>
    Public Sub New(ItemStamp As String, VesselConnectionString As String, Optional IsFromExport As Boolean = False)
        If ItemStamp <> "" Then

            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With a stamp but an empty connection string nothing below runs. Apart from ItemStamp
            ' and ConnectionString, every backing field then keeps its type default: Nothing for
            ' strings, Date.MinValue for dates and False for all flags, IsNew included.
            If ConnectionString <> "" Then

                Dim sCon As String = _ConnectionString
                Dim scn As SqlConnection = New SqlConnection(sCon)
                Dim sSql As String = "SELECT * FROM DocumentsSingle " &
                               "WHERE ItemStamp=@ItemStamp"
                Dim scm As SqlCommand = New SqlCommand(sSql, scn)

                ' The stamp is sent as a parameter, so its text never becomes part of the SQL.
                scm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    scn.Open()
                    Dim iReader As SqlDataReader = scm.ExecuteReader

                    ' Only the first returned row is used; any further rows with the same stamp
                    ' are ignored.
                    If iReader.Read Then

                        ' Each column is checked against DBNull before conversion, because CDate
                        ' and CBool do not accept DBNull. A null text becomes "", a null flag
                        ' becomes False and a null date becomes a current date.
                        If iReader.Item("OwnerItemStamp") Is DBNull.Value Then
                            _OwnerItemStamp = ""
                        Else
                            _OwnerItemStamp = iReader.Item("OwnerItemStamp").ToString
                        End If
                        If iReader.Item("GenerationDateTime") Is DBNull.Value Then
                            _GenerationDateTime = Date.Now
                        Else
                            _GenerationDateTime = CDate(iReader.Item("GenerationDateTime"))
                        End If
                        If iReader.Item("VersionNumber") Is DBNull.Value Then
                            _VersionNumber = ""
                        Else
                            _VersionNumber = iReader.Item("VersionNumber").ToString
                        End If
                        If iReader.Item("VersionCount") Is DBNull.Value Then
                            _VersionCount = ""
                        Else
                            _VersionCount = iReader.Item("VersionCount").ToString
                        End If
                        If iReader.Item("VersionDate") Is DBNull.Value Then
                            _VersionDate = Date.Today
                        Else
                            _VersionDate = CDate(iReader.Item("VersionDate"))
                        End If
                        If iReader.Item("DocumentDescription") Is DBNull.Value Then
                            _DocumentDescription = ""
                        Else
                            _DocumentDescription = iReader.Item("DocumentDescription").ToString
                        End If
                        If iReader.Item("AddedBy") Is DBNull.Value Then
                            _AddedBy = ""
                        Else
                            _AddedBy = iReader.Item("AddedBy").ToString
                        End If
                        If iReader.Item("DocumentFile") Is DBNull.Value Then
                            _DocumentFile = ""
                        Else
                            _DocumentFile = iReader.Item("DocumentFile").ToString
                        End If
                        ' Snapshot of the file name as read, which UpdateEdit later uses to tell
                        ' whether DocumentFile has changed.
                        _DocumentFileGhost = _DocumentFile
                        If iReader.Item("DocumentPathFile") Is DBNull.Value Then
                            _DocumentPathFile = ""
                        Else
                            _DocumentPathFile = iReader.Item("DocumentPathFile").ToString
                        End If
                        If iReader.Item("DocumentPath") Is DBNull.Value Then
                            _DocumentPath = ""
                        Else
                            _DocumentPath = iReader.Item("DocumentPath").ToString
                        End If
                        If iReader.Item("IsExpiryDate") Is DBNull.Value Then
                            _IsExpiryDate = False
                        Else
                            _IsExpiryDate = CBool(iReader.Item("IsExpiryDate"))
                        End If
                        If iReader.Item("ExpiryDate") Is DBNull.Value Then
                            _ExpiryDate = Date.Now
                        Else
                            _ExpiryDate = CDate(iReader.Item("ExpiryDate"))
                        End If
                        If iReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(iReader.Item("IsDeleted"))
                        End If

                        ' Goes through the property setter, which stores into the same _IsNew
                        ' field that Load writes directly.
                        IsNew = False

                    Else

                        ' The given stamp is kept and only the other fields are reset, leaving a
                        ' new record ready to be inserted under that stamp.
                        _OwnerItemStamp = ""
                        _GenerationDateTime = Date.Now
                        _VersionNumber = ""
                        _VersionCount = ""
                        _VersionDate = Date.Today
                        _DocumentDescription = ""
                        _AddedBy = ""
                        _DocumentFile = ""
                        _DocumentFileGhost = ""
                        _DocumentPathFile = ""
                        _DocumentPath = ""
                        _IsExpiryDate = False
                        _ExpiryDate = Date.Today
                        _IsDeleted = False
                        _IsNew = True

                        _ConnectionString = VesselConnectionString

                    End If
                    ' The reader is closed before the connection. The Finally closes the
                    ' connection again, which SqlConnection.Close allows.
                    iReader.Close()
                    scn.Close()

                Finally
                    ' A failed read is not caught here: it goes on to the caller, which shows its
                    ' message.
                    scn.Close()
                End Try

            End If

        Else
            ' Same defaults as the one-argument constructor.
            _ItemStamp = Guid.NewGuid.ToString
            _OwnerItemStamp = ""
            _GenerationDateTime = Date.Now
            _VersionNumber = ""
            _VersionCount = ""
            _VersionDate = Date.Today
            _DocumentDescription = ""
            _AddedBy = ""
            _DocumentFile = ""
            _DocumentFileGhost = ""
            _DocumentPathFile = ""
            _DocumentPath = ""

            _IsExpiryDate = False
            _ExpiryDate = Date.Today
            _IsDeleted = False
            _IsNew = True

            _ConnectionString = VesselConnectionString

        End If

    End Sub
    ''' <summary>
    ''' Refills an existing instance from the row with the given stamp, taking the same three paths
    ''' as the reading constructor. Unlike the constructor, it catches any exception and shows the
    ''' message in a DevExpress message box. The caller therefore gets no error back, and the
    ''' instance may be left partly filled.
    ''' </summary>
    Public Sub Load(ItemStamp As String, VesselConnectionString As String)
        If ItemStamp <> "" Then

            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' With an empty connection string, every field except ItemStamp and ConnectionString
            ' keeps its previous value, since this method runs on an object that may already hold
            ' data.
            If ConnectionString <> "" Then

                Dim sCon As String = _ConnectionString
                Dim scn As SqlConnection = New SqlConnection(sCon)
                Dim sSql As String = "SELECT * FROM DocumentsSingle " &
                               "WHERE ItemStamp=@ItemStamp"
                Dim scm As SqlCommand = New SqlCommand(sSql, scn)

                scm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    scn.Open()
                    Dim iReader As SqlDataReader = scm.ExecuteReader

                    If iReader.Read Then

                        If iReader.Item("OwnerItemStamp") Is DBNull.Value Then
                            _OwnerItemStamp = ""
                        Else
                            _OwnerItemStamp = iReader.Item("OwnerItemStamp").ToString
                        End If
                        If iReader.Item("GenerationDateTime") Is DBNull.Value Then
                            ' Here a null GenerationDateTime becomes Date.Today, which is
                            ' midnight, whereas the reading constructor uses Date.Now.
                            _GenerationDateTime = Date.Today
                        Else
                            _GenerationDateTime = CDate(iReader.Item("GenerationDateTime"))
                        End If
                        If iReader.Item("VersionNumber") Is DBNull.Value Then
                            _VersionNumber = ""
                        Else
                            _VersionNumber = iReader.Item("VersionNumber").ToString
                        End If
                        If iReader.Item("VersionCount") Is DBNull.Value Then
                            _VersionCount = ""
                        Else
                            _VersionCount = iReader.Item("VersionCount").ToString
                        End If
                        If iReader.Item("VersionDate") Is DBNull.Value Then
                            _VersionDate = Date.Today
                        Else
                            _VersionDate = CDate(iReader.Item("VersionDate"))
                        End If
                        If iReader.Item("DocumentDescription") Is DBNull.Value Then
                            _DocumentDescription = ""
                        Else
                            _DocumentDescription = iReader.Item("DocumentDescription").ToString
                        End If
                        If iReader.Item("AddedBy") Is DBNull.Value Then
                            _AddedBy = ""
                        Else
                            _AddedBy = iReader.Item("AddedBy").ToString
                        End If
                        If iReader.Item("DocumentFile") Is DBNull.Value Then
                            _DocumentFile = ""
                        Else
                            _DocumentFile = iReader.Item("DocumentFile").ToString
                        End If
                        ' The snapshot is reset on every successful Load. A DocumentFile change
                        ' made before reloading therefore no longer counts as a change in
                        ' UpdateEdit.
                        _DocumentFileGhost = _DocumentFile
                        If iReader.Item("DocumentPathFile") Is DBNull.Value Then
                            _DocumentPathFile = ""
                        Else
                            _DocumentPathFile = iReader.Item("DocumentPathFile").ToString
                        End If
                        If iReader.Item("DocumentPath") Is DBNull.Value Then
                            _DocumentPath = ""
                        Else
                            _DocumentPath = iReader.Item("DocumentPath").ToString
                        End If
                        If iReader.Item("IsExpiryDate") Is DBNull.Value Then
                            _IsExpiryDate = False
                        Else
                            _IsExpiryDate = CBool(iReader.Item("IsExpiryDate"))
                        End If
                        If iReader.Item("ExpiryDate") Is DBNull.Value Then
                            _ExpiryDate = Date.Now
                        Else
                            _ExpiryDate = CDate(iReader.Item("ExpiryDate"))
                        End If
                        If iReader.Item("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(iReader.Item("IsDeleted"))
                        End If

                        ' Reloading a found row clears IsNew even if it was set before.
                        _IsNew = False

                    Else

                        ' As in the constructor, the stamp is kept and everything else is reset,
                        ' so values from an earlier load are cleared.
                        _OwnerItemStamp = ""
                        _GenerationDateTime = Date.Now
                        _VersionNumber = ""
                        _VersionCount = ""
                        _VersionDate = Date.Today
                        _DocumentDescription = ""
                        _AddedBy = ""
                        _DocumentFile = ""
                        _DocumentFileGhost = ""
                        _DocumentPathFile = ""
                        _DocumentPath = ""
                        _IsExpiryDate = False
                        _ExpiryDate = Date.Today
                        _IsDeleted = False
                        _IsNew = True

                        _ConnectionString = VesselConnectionString

                    End If
                    iReader.Close()
                    scn.Close()

                Catch ex As Exception
                    ' After the message box, control passes through the Finally and the method
                    ' returns normally.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Finally
                    scn.Close()
                End Try

            End If

        Else
            ' An empty stamp gives this instance a new identity, so later updates no longer reach
            ' the row it held before.
            _ItemStamp = Guid.NewGuid.ToString
            _OwnerItemStamp = ""
            _GenerationDateTime = Date.Now
            _VersionNumber = ""
            _VersionCount = ""
            _VersionDate = Date.Today
            _DocumentDescription = ""
            _AddedBy = ""
            _DocumentFile = ""
            _DocumentFileGhost = ""
            _DocumentPathFile = ""
            _DocumentPath = ""

            _IsExpiryDate = False
            _ExpiryDate = Date.Today
            _IsDeleted = False
            _IsNew = True

            _ConnectionString = VesselConnectionString

        End If
    End Sub

    ''' <summary>
    ''' Inserts the record only if no row with its ItemStamp exists yet. It returns the row count
    ''' from ExecuteNonQuery, -1 when the stamp is already present and -4 when there is no
    ''' connection string. If an exception is caught, the function ends without reaching a Return
    ''' and so yields 0, the Integer default.
    ''' </summary>
    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim sCon As String = ConnectionString
            Dim scn As SqlConnection = New SqlConnection(sCon)

            Dim sSql As String = "SELECT * FROM DocumentsSingle " &
                           "WHERE ItemStamp=@ItemStamp"
            Dim scm As SqlCommand = New SqlCommand(sSql, scn)

            ' The existence check needs its reader closed before the next command runs on the same
            ' connection, because a SqlConnection allows only one open reader unless multiple
            ' active result sets are enabled.
            scm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                scn.Open()
                Dim iReader As SqlDataReader = scm.ExecuteReader

                'If the Stamp doesn't exist then add a new record'
                If Not iReader.Read Then
                    ' Closed here so the INSERT can run on this connection.
                    iReader.Close()
                    ' The INSERT has no column list, so the table's columns must be exactly these
                    ' fourteen values in this order. DocumentFileGhost is not among them.
                    sSql = "INSERT INTO DocumentsSingle VALUES " &
                    "(@ItemStamp, @OwnerItemStamp, @GenerationDateTime, @VersionNumber, @VersionCount, @VersionDate, @DocumentDescription, @AddedBy, @DocumentFile, @DocumentPathFile, @DocumentPath, " &
                    "@IsExpiryDate, @ExpiryDate, @IsDeleted)"

                    Dim icm As SqlCommand = New SqlCommand(sSql, scn)

                    ' AddWithValue infers each SQL type from the .NET value: strings go as
                    ' nvarchar, Dates as datetime and Booleans as bit.
                    icm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    icm.Parameters.AddWithValue("@OwnerItemStamp", _OwnerItemStamp)
                    icm.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    icm.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    icm.Parameters.AddWithValue("@VersionCount", _VersionCount)
                    icm.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    icm.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    icm.Parameters.AddWithValue("@AddedBy", _AddedBy)
                    icm.Parameters.AddWithValue("@DocumentFile", _DocumentFile)
                    icm.Parameters.AddWithValue("@DocumentPathFile", _DocumentPathFile)
                    icm.Parameters.AddWithValue("@DocumentPath", _DocumentPath)

                    icm.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    icm.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)
                    icm.Parameters.AddWithValue("@IsDeleted", _IsDeleted)

                    ' For a single inserted row this is 1, and that number is what the caller
                    ' receives.
                    Dim iUpdateCount As Integer = icm.ExecuteNonQuery

                    ' The connection is closed before the logger is created; the logger receives
                    ' the connection string, not this connection.
                    scn.Close()

                    ' The entry is built with the action letter "N" and the flag "Y". UpdateEdit
                    ' passes "E" and UpdateDelete passes "D", with the same first argument and
                    ' stamp. SyncFileName and IsFromExport are passed through unchanged.
                    Dim thisLogExport As New clsExportLogger("_clsExDocumentSingle", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "Y", SyncFileName, "")
                    thisLogExport.UpdateNewEntry(IsFromExport)

                    ' Logging happens only after the insert has run; the -1 and -4 paths log
                    ' nothing.
                    Return iUpdateCount

                Else
                    iReader.Close()
                    scn.Close()
                    ' -1: a row with this stamp already exists, so nothing was written.
                    Return -1

                End If
            Catch ex As Exception
                ' After the message, the Finally closes the connection and control falls off the
                ' end of the function.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                scn.Close()
            End Try
        Else
            Return -4

        End If
    End Function
    ''' <summary>
    ''' Rewrites every column except IsDeleted for the row with this ItemStamp. It returns the
    ''' ExecuteNonQuery count, -2 when no such row exists, -4 without a connection string, and 0
    ''' when an exception is caught and shown.
    ''' </summary>
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If ConnectionString <> "" Then
            Dim sCon As String = ConnectionString
            Dim scn As SqlConnection = New SqlConnection(sCon)

            Dim sSql As String = "SELECT * FROM DocumentsSingle " &
                           "WHERE ItemStamp=@ItemStamp"
            Dim scm As SqlCommand = New SqlCommand(sSql, scn)

            scm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                scn.Open()
                Dim iReader As SqlDataReader = scm.ExecuteReader

                'If the Stamp exists then update the record'
                If iReader.Read Then
                    iReader.Close()

                    ' ItemStamp appears in both SET and WHERE with the same value, so the key
                    ' never changes through this statement. IsDeleted is left out, so an edit
                    ' cannot undo UpdateDelete.
                    sSql = "UPDATE DocumentsSingle SET " &
                        "ItemStamp=@ItemStamp, " &
                        "OwnerItemStamp=@OwnerItemStamp, " &
                        "GenerationDateTime=@GenerationDateTime, " &
                        "VersionNumber=@VersionNumber, " &
                        "VersionCount=@VersionCount, " &
                        "VersionDate=@VersionDate, " &
                        "DocumentDescription=@DocumentDescription, " &
                        "AddedBy=@AddedBy, " &
                        "DocumentFile=@DocumentFile, " &
                        "DocumentPathFile=@DocumentPathFile, " &
                        "DocumentPath=@DocumentPath, " &
                        "IsExpiryDate=@IsExpiryDate, " &
                        "ExpiryDate=@ExpiryDate " &
                        "WHERE ItemStamp=@ItemStamp"

                    Dim icm As SqlCommand = New SqlCommand(sSql, scn)

                    icm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    icm.Parameters.AddWithValue("@OwnerItemStamp", _OwnerItemStamp)
                    icm.Parameters.AddWithValue("@GenerationDateTime", _GenerationDateTime)
                    icm.Parameters.AddWithValue("@VersionNumber", _VersionNumber)
                    icm.Parameters.AddWithValue("@VersionCount", _VersionCount)
                    icm.Parameters.AddWithValue("@VersionDate", _VersionDate)
                    icm.Parameters.AddWithValue("@DocumentDescription", _DocumentDescription)
                    icm.Parameters.AddWithValue("@AddedBy", _AddedBy)
                    icm.Parameters.AddWithValue("@DocumentFile", _DocumentFile)
                    icm.Parameters.AddWithValue("@DocumentPathFile", _DocumentPathFile)
                    icm.Parameters.AddWithValue("@DocumentPath", _DocumentPath)

                    icm.Parameters.AddWithValue("@IsExpiryDate", _IsExpiryDate)
                    icm.Parameters.AddWithValue("@ExpiryDate", _ExpiryDate)

                    Dim iUpdateCount As Integer = icm.ExecuteNonQuery

                    scn.Close()

                    ' The sixth logger argument depends on whether DocumentFile differs from the
                    ' snapshot. A record loaded with "a.pdf" and now holding "b.pdf" passes "Y";
                    ' an unchanged name passes "". On a record never read from the table both
                    ' start as "", so any non-empty DocumentFile passes "Y".
                    If _DocumentFile <> _DocumentFileGhost Then
                        Dim thisLogExport As New clsExportLogger("_clsExDocumentSingle", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "Y", SyncFileName, "")
                        thisLogExport.UpdateNewEntry(IsFromExport)
                    Else
                        Dim thisLogExport As New clsExportLogger("_clsExDocumentSingle", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                        thisLogExport.UpdateNewEntry(IsFromExport)
                    End If

                    Return iUpdateCount

                Else
                    iReader.Close()
                    scn.Close()
                    ' -2: nothing matched the stamp, so there is no update and no log entry.
                    Return -2

                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                scn.Close()
            End Try
        Else
            Return -4

        End If
    End Function

    ''' <summary>
    ''' Marks the row deleted by setting its IsDeleted column to True, leaving the row in the table.
    ''' It returns the row count, -3 when the stamp is not found, -4 without a connection string,
    ''' and 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If ConnectionString <> "" Then
            Dim sCon As String = ConnectionString
            Dim scn As SqlConnection = New SqlConnection(sCon)

            Dim sSql As String = "SELECT * FROM DocumentsSingle " &
                           "WHERE ItemStamp=@ItemStamp"
            Dim scm As SqlCommand = New SqlCommand(sSql, scn)

            scm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)


            Try
                scn.Open()
                Dim iReader As SqlDataReader = scm.ExecuteReader

                'If the Stamp exists then delete the record'
                If iReader.Read Then
                    iReader.Close()
                    sSql = "UPDATE DocumentsSingle SET " &
                        "IsDeleted=@IsDeleted " &
                        "WHERE ItemStamp=@ItemStamp"

                    Dim icm As SqlCommand = New SqlCommand(sSql, scn)

                    ' The parameter carries True, and the object is marked only once the update
                    ' has run.
                    icm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    icm.Parameters.AddWithValue("@IsDeleted", True)

                    Dim iUpdateCount As Integer = icm.ExecuteNonQuery
                    _IsDeleted = True

                    scn.Close()

                    ' Here the flag argument is always "", unlike the "Y" that UpdateNew passes.
                    Dim thisLogExport As New clsExportLogger("_clsExDocumentSingle", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    thisLogExport.UpdateNewEntry(IsFromExport)

                    Return iUpdateCount

                Else
                    iReader.Close()
                    scn.Close()
                    ' -3: no row has this stamp, so nothing is written or logged.
                    Return -3

                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                scn.Close()
            End Try
        Else
            Return -4

        End If
    End Function
    ''' <summary>
    ''' Nothing is released here because the class keeps no connection or reader in fields: each
    ''' method creates and closes its own. The flag only records that Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set outside the If, so repeated calls change nothing further.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Starts as False, and only Dispose(Boolean) sets it.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls IDisposable

End Class
