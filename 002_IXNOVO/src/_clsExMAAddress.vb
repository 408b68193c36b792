' Maps one row of the MAAddresses table onto properties and writes it back through three sync
' operations, each of which records its outcome on an export logger. A constructor either builds a
' blank record with a fresh GUID item stamp or loads an existing row by item stamp. Callers then
' set properties and call UpdateNew, UpdateEdit or UpdateDelete with the sync file name. Each
' update opens its own connection, checks for a matching row, then writes. Except when an
' exception is caught, it sets Synchronized, SyncError and SyncFileName on ExportLogger and calls
' UpdateEditEntry. It returns the affected row count on success or a negative code on failure.
Imports System.Data.SqlClient

Public Class _clsExMAAddress
    Implements IDisposable

#Region "Class Properties"
    ''' <summary>
    ''' Passed to the clsExportLogger constructor, so it selects which logger entry the sync results
    ''' are written to.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Row key for the loading constructor, UpdateEdit and UpdateDelete. UpdateNew writes it into
    ''' the new row but looks for duplicates by VOYAddressNumber instead.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property IsVendor As Boolean
    Public Property IsManufacturer As Boolean
    Public Property IsAgent As Boolean
    Public Property IsTechnicalManager As Boolean
    Public Property IsInvoicingAddress As Boolean
    Public Property IsDeliveryAddress As Boolean
    ''' <summary>
    ''' UpdateNew refuses to insert when any row already has this value, so it acts as a uniqueness
    ''' key for new records.
    ''' </summary>
    Public Property VOYAddressNumber As String
    Public Property CRMAddressNumber As String
    Public Property VATNumber As String
    Public Property AddressTitle As String
    Public Property AddressCountry As String
    Public Property AddressLine As String
    Public Property ContactPerson As String
    Public Property ContactPhone As String
    Public Property ContactMobile As String
    Public Property ContactFax As String
    Public Property ContactEmail As String
    ''' <summary>
    ''' Falls back to DateTime.Now both for new records and when the stored column is DBNull, so a
    ''' value is always present to write back.
    ''' </summary>
    Public Property DateModified As Date
    ''' <summary>
    ''' When empty, each of the three update methods skips the database, logs error -4 and returns
    ''' -4.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Created in both constructors before anything else, so the update methods can report to it
    ''' even when loading the row failed.
    ''' </summary>
    Public ExportLogger As clsExportLogger
#End Region

#Region "Create & Dispose"
    ''' <summary>
    ''' Builds a blank record without touching the database. Every string is empty, including
    ''' VOYAddressNumber, unlike the other constructor's "90000" default.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        'Create a new Export Logger Entry
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Writes the hidden backing fields of the auto-implemented properties directly; the value
        ' is the same as setting the property.
        _ExportLoggerItemStamp = ExportLoggerItemStamp

        ' A new GUID string ensures the record gets its own key before UpdateNew inserts it.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _IsDeleted = False
        _IsVendor = False
        _IsManufacturer = False
        _IsAgent = False
        _IsTechnicalManager = False
        _IsInvoicingAddress = False
        _IsDeliveryAddress = False
        _VOYAddressNumber = ""
        _CRMAddressNumber = ""
        _VATNumber = ""
        _AddressTitle = ""
        _AddressCountry = ""
        _AddressLine = ""
        _ContactPerson = ""
        _ContactPhone = ""
        _ContactMobile = ""
        _ContactFax = ""
        _ContactEmail = ""
        _DateModified = DateTime.Now
    End Sub
    ''' <summary>
    ''' Loads the row with the given item stamp. An empty ItemStamp behaves like the first
    ''' constructor, except that VOYAddressNumber becomes "90000".
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        'Create a new Export Logger Entry
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Only a non-empty stamp triggers a lookup; the Else branch at the end handles the empty
        ' case.
        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp

            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            ' With a stamp but no connection string, nothing below runs. The stamp and connection
            ' string are kept, but the other properties stay at their language defaults: Nothing
            ' for strings, False for flags and Date.MinValue for DateModified.
            If _ConnectionString <> "" Then
                'Try to connect to the database
                Dim cnConnection As New SqlConnection(_ConnectionString)
                Dim sqlQuery As String
                ' The stamp is passed as a parameter rather than concatenated, so quotes inside it
                ' cannot change the query.
                sqlQuery = "SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
                Dim cmdCommand As New SqlCommand(sqlQuery, cnConnection)
                cmdCommand.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                Try
                    cnConnection.Open()
                    Dim drdReader As SqlDataReader
                    drdReader = cmdCommand.ExecuteReader()

                    ' Only the first matching row is read. If several rows share a stamp, the
                    ' others are ignored.
                    If drdReader.Read Then
                        ' Each column is checked for DBNull first, because assigning DBNull to a
                        ' Boolean or String field would throw. Null flags become False and null
                        ' strings become "".
                        If drdReader.Item("MAA_IsDeleted") Is System.DBNull.Value Then _IsDeleted = False Else _IsDeleted = drdReader.Item("MAA_IsDeleted")
                        If drdReader.Item("MAA_IsVendor") Is System.DBNull.Value Then _IsVendor = False Else _IsVendor = drdReader.Item("MAA_IsVendor")
                        If drdReader.Item("MAA_IsManufacturer") Is System.DBNull.Value Then _IsManufacturer = False Else _IsManufacturer = drdReader.Item("MAA_IsManufacturer")
                        If drdReader.Item("MAA_IsAgent") Is System.DBNull.Value Then _IsAgent = False Else _IsAgent = drdReader.Item("MAA_IsAgent")
                        If drdReader.Item("MAA_IsTechnicalManager") Is System.DBNull.Value Then _IsTechnicalManager = False Else _IsTechnicalManager = drdReader.Item("MAA_IsTechnicalManager")
                        If drdReader.Item("MAA_IsInvoicingAddress") Is System.DBNull.Value Then _IsInvoicingAddress = False Else _IsInvoicingAddress = drdReader.Item("MAA_IsInvoicingAddress")
                        If drdReader.Item("MAA_IsDeliveryAddress") Is System.DBNull.Value Then _IsDeliveryAddress = False Else _IsDeliveryAddress = drdReader.Item("MAA_IsDeliveryAddress")
                        If drdReader.Item("MAA_VOYAddressNumber") Is System.DBNull.Value Then _VOYAddressNumber = "" Else _VOYAddressNumber = drdReader.Item("MAA_VOYAddressNumber").ToString
                        If drdReader.Item("MAA_CRMAddressNumber") Is System.DBNull.Value Then _CRMAddressNumber = "" Else _CRMAddressNumber = drdReader.Item("MAA_CRMAddressNumber").ToString
                        If drdReader.Item("MAA_VATNumber") Is System.DBNull.Value Then _VATNumber = "" Else _VATNumber = drdReader.Item("MAA_VATNumber").ToString
                        If drdReader.Item("MAA_AddressTitle") Is System.DBNull.Value Then _AddressTitle = "" Else _AddressTitle = drdReader.Item("MAA_AddressTitle").ToString
                        If drdReader.Item("MAA_AddressCountry") Is System.DBNull.Value Then _AddressCountry = "" Else _AddressCountry = drdReader.Item("MAA_AddressCountry").ToString
                        If drdReader.Item("MAA_AddressLine") Is System.DBNull.Value Then _AddressLine = "" Else _AddressLine = drdReader.Item("MAA_AddressLine").ToString
                        If drdReader.Item("MAA_ContactPerson") Is System.DBNull.Value Then _ContactPerson = "" Else _ContactPerson = drdReader.Item("MAA_ContactPerson").ToString
                        If drdReader.Item("MAA_ContactPhone") Is System.DBNull.Value Then _ContactPhone = "" Else _ContactPhone = drdReader.Item("MAA_ContactPhone").ToString
                        If drdReader.Item("MAA_ContactMobile") Is System.DBNull.Value Then _ContactMobile = "" Else _ContactMobile = drdReader.Item("MAA_ContactMobile").ToString
                        If drdReader.Item("MAA_ContactFax") Is System.DBNull.Value Then _ContactFax = "" Else _ContactFax = drdReader.Item("MAA_ContactFax").ToString
                        If drdReader.Item("MAA_ContactEmail") Is System.DBNull.Value Then _ContactEmail = "" Else _ContactEmail = drdReader.Item("MAA_ContactEmail").ToString
                        ' The non-null value is converted implicitly to Date. A null column yields
                        ' the current time, like a new record.
                        If drdReader.Item("MAA_DateModified") Is System.DBNull.Value Then _DateModified = DateTime.Now Else _DateModified = drdReader.Item("MAA_DateModified")

                    Else 'Not found (maybe new entry that did not sync yet)
                        ' No row was found, but the supplied ItemStamp is kept rather than
                        ' replaced. A later UpdateNew then inserts the row under that same stamp.
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _IsVendor = False
                        _IsManufacturer = False
                        _IsAgent = False
                        _IsTechnicalManager = False
                        _IsInvoicingAddress = False
                        _IsDeliveryAddress = False
                        ' Same default as the empty-stamp branch. Because UpdateNew rejects
                        ' duplicate VOYAddressNumber values, two records both left at "90000"
                        ' cannot both be inserted: the second returns -1.
                        _VOYAddressNumber = "90000"
                        _CRMAddressNumber = ""
                        _VATNumber = ""
                        _AddressTitle = ""
                        _AddressCountry = ""
                        _AddressLine = ""
                        _ContactPerson = ""
                        _ContactPhone = ""
                        _ContactMobile = ""
                        _ContactFax = ""
                        _ContactEmail = ""
                        _DateModified = DateTime.Now
                    End If
                    ' The reader is closed before the connection. The connection is reopened by
                    ' each update method, not kept on the object.
                    drdReader.Close()
                    cnConnection.Close()
                Catch ex As Exception
                    cnConnection.Close()
                    ' Shows the error to the user and leaves the constructor. Fields assigned
                    ' before the failure keep their values; the rest stay at language defaults.
                    ' The caller gets no other signal.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAddress_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If
        Else
            ' Empty stamp: treated as a brand-new record with a generated GUID, so it can only be
            ' saved through UpdateNew.
            _ExportLoggerItemStamp = ExportLoggerItemStamp

            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            _IsDeleted = False
            _IsVendor = False
            _IsManufacturer = False
            _IsAgent = False
            _IsTechnicalManager = False
            _IsInvoicingAddress = False
            _IsDeliveryAddress = False
            _VOYAddressNumber = "90000"
            _CRMAddressNumber = ""
            _VATNumber = ""
            _AddressTitle = ""
            _AddressCountry = ""
            _AddressLine = ""
            _ContactPerson = ""
            _ContactPhone = ""
            _ContactMobile = ""
            _ContactFax = ""
            _ContactEmail = ""
            _DateModified = DateTime.Now
        End If

    End Sub
    ''' <summary>
    ''' Set by Dispose; the class holds no connection or reader between calls, so disposing releases
    ''' nothing here.
    ''' </summary>
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set whether or not disposing is True, so a second Dispose call does nothing further.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime no finalizer needs to run for this instance, since Dispose has already
        ' been called.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    ''' <summary>
    ''' Inserts this object as a new row. It returns the rows affected (normally 1), -1 if the
    ''' VOYAddressNumber already exists, -4 without a connection string, or 0 after a caught
    ''' exception, because Exit Function returns the Integer default.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer 'See values below 
        If _ConnectionString <> "" Then
            'Try to connect to the database
            Dim cnConnection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String
            ' Duplicates are detected by address number, not by ItemStamp. A row with the same
            ' stamp but a different number would not stop the insert here.
            sqlQuery = "SELECT * FROM MAAddresses WHERE MAA_VOYAddressNumber=@MAA_VOYAddressNumber"
            Dim cmdCommand As New SqlCommand(sqlQuery, cnConnection)
            cmdCommand.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
            Try
                cnConnection.Open()
                Dim drdReader As SqlDataReader
                drdReader = cmdCommand.ExecuteReader()
                ' The reader must be closed before the insert runs, because the same connection
                ' cannot execute a second command while a reader is open on it.
                If drdReader.Read = False Then
                    drdReader.Close()
                    'good record to insert
                    sqlQuery = "INSERT INTO MAAddresses VALUES (@MAA_ItemStamp, @MAA_IsDeleted, @MAA_IsVendor, @MAA_IsManufacturer, @MAA_IsAgent, @MAA_IsTechnicalManager, @MAA_IsInvoicingAddress, @MAA_IsDeliveryAddress, @MAA_VOYAddressNumber, @MAA_CRMAddressNumber, @MAA_VATNumber, @MAA_AddressTitle, @MAA_AddressCountry, @MAA_AddressLine, @MAA_ContactPerson, @MAA_ContactPhone, @MAA_ContactMobile, @MAA_ContactFax, @MAA_ContactEmail, @MAA_DateModified)"
                    ' The INSERT has no column list, so the parameters are matched by position.
                    ' Their order must match the table's column order exactly, and every column
                    ' needs a value.
                    Dim cmdCommand2 As New SqlCommand(sqlQuery, cnConnection)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsDeleted", _IsDeleted)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsVendor", _IsVendor)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsManufacturer", _IsManufacturer)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsAgent", _IsAgent)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsTechnicalManager", _IsTechnicalManager)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsInvoicingAddress", _IsInvoicingAddress)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsDeliveryAddress", _IsDeliveryAddress)
                    cmdCommand2.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_CRMAddressNumber", _CRMAddressNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_VATNumber", _VATNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressTitle", _AddressTitle)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressCountry", _AddressCountry)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressLine", _AddressLine)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactPerson", _ContactPerson)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactPhone", _ContactPhone)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactMobile", _ContactMobile)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactFax", _ContactFax)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactEmail", _ContactEmail)
                    cmdCommand2.Parameters.AddWithValue("@MAA_DateModified", _DateModified)

                    ' ExecuteNonQuery returns the number of inserted rows, which becomes the
                    ' method's result.
                    Dim intAffectedRecords As Integer = cmdCommand2.ExecuteNonQuery
                    cnConnection.Close()
                    ' The connection is closed before the logger is updated. The logger uses its
                    ' own connection from the vessel connection string it was given.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ' The False argument is passed unchanged on every path of all three update
                    ' methods; its meaning lives in clsExportLogger.
                    ExportLogger.UpdateEditEntry(False)
                    Return intAffectedRecords
                Else
                    'Record cannot be inserted
                    drdReader.Close()
                    cnConnection.Close()
                    ' A rejected insert is logged as "Err" with SyncError -1, matching the return
                    ' value, so the logger entry and the caller see the same code.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -1
                End If

            Catch ex As Exception
                cnConnection.Close()
                ' On an exception the logger is not updated, so its entry keeps whatever state it
                ' had before this call.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAddress_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Function
            End Try

        Else
            'Did not get a connection string
            ExportLogger.Synchronized = "Err"
            ' No database work is attempted. The failure is still recorded on the logger with the
            ' same -4 code that is returned.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the stored row with this object's values, matching on ItemStamp. It returns the
    ''' rows affected, -2 if no row has this stamp, -4 without a connection string, or 0 after a
    ''' caught exception.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer 'See values below 
        If _ConnectionString <> "" Then
            'Try to connect to the database
            Dim cnConnection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String
            sqlQuery = "SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim cmdCommand As New SqlCommand(sqlQuery, cnConnection)
            cmdCommand.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
            Try
                cnConnection.Open()
                Dim drdReader As SqlDataReader
                drdReader = cmdCommand.ExecuteReader()
                ' The existence check prevents logging success for an update that would touch zero
                ' rows.
                If drdReader.Read = True Then
                    drdReader.Close()
                    'good record to update
                    sqlQuery = "UPDATE MAAddresses SET MAA_ItemStamp=@MAA_ItemStamp, MAA_IsVendor=@MAA_IsVendor, MAA_IsManufacturer=@MAA_IsManufacturer, MAA_IsAgent=@MAA_IsAgent, MAA_IsTechnicalManager=@MAA_IsTechnicalManager, MAA_IsInvoicingAddress=@MAA_IsInvoicingAddress, MAA_IsDeliveryAddress=@MAA_IsDeliveryAddress, MAA_VOYAddressNumber=@MAA_VOYAddressNumber, MAA_CRMAddressNumber=@MAA_CRMAddressNumber, MAA_VATNumber=@MAA_VATNumber, MAA_AddressTitle=@MAA_AddressTitle, MAA_AddressCountry=@MAA_AddressCountry, MAA_AddressLine=@MAA_AddressLine, MAA_ContactPerson=@MAA_ContactPerson, MAA_ContactPhone=@MAA_ContactPhone, MAA_ContactMobile=@MAA_ContactMobile, MAA_ContactFax=@MAA_ContactFax, MAA_ContactEmail=@MAA_ContactEmail, MAA_DateModified=@MAA_DateModified WHERE MAA_ItemStamp=@MAA_ItemStamp"
                    ' MAA_IsDeleted is not in the SET list, so an edit never changes the deleted
                    ' flag; only UpdateDelete writes it. MAA_ItemStamp is set to the value it is
                    ' matched on, so the key stays the same.
                    Dim cmdCommand2 As New SqlCommand(sqlQuery, cnConnection)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsVendor", _IsVendor)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsManufacturer", _IsManufacturer)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsAgent", _IsAgent)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsTechnicalManager", _IsTechnicalManager)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsInvoicingAddress", _IsInvoicingAddress)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsDeliveryAddress", _IsDeliveryAddress)
                    cmdCommand2.Parameters.AddWithValue("@MAA_VOYAddressNumber", _VOYAddressNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_CRMAddressNumber", _CRMAddressNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_VATNumber", _VATNumber)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressTitle", _AddressTitle)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressCountry", _AddressCountry)
                    cmdCommand2.Parameters.AddWithValue("@MAA_AddressLine", _AddressLine)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactPerson", _ContactPerson)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactPhone", _ContactPhone)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactMobile", _ContactMobile)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactFax", _ContactFax)
                    cmdCommand2.Parameters.AddWithValue("@MAA_ContactEmail", _ContactEmail)
                    cmdCommand2.Parameters.AddWithValue("@MAA_DateModified", _DateModified)
                    Dim intAffectedRecords As Integer = cmdCommand2.ExecuteNonQuery
                    cnConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    ' Normally 1; a count above 1 means several rows share this ItemStamp and all
                    ' were overwritten.
                    Return intAffectedRecords
                Else
                    'That means that the record was inserted from VOYAGER so we cannot update it
                    drdReader.Close()
                    cnConnection.Close()
                    ' A missing row is logged as "Err" with SyncError -2, the same code the method
                    ' returns.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -2
                End If

            Catch ex As Exception
                cnConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAddress_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Function
            End Try

        Else
            'Did not get a connection string
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes the row by setting MAA_IsDeleted; the row itself stays in the table. It returns
    ''' the rows affected, -3 if no row has this stamp, -4 without a connection string, or 0 after a
    ''' caught exception.
    ''' </summary>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer 'See values below 
        If _ConnectionString <> "" Then
            'Try to connect to the database
            Dim cnConnection As New SqlConnection(_ConnectionString)
            Dim sqlQuery As String
            sqlQuery = "SELECT * FROM MAAddresses WHERE MAA_ItemStamp=@MAA_ItemStamp"
            Dim cmdCommand As New SqlCommand(sqlQuery, cnConnection)
            cmdCommand.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
            Try
                cnConnection.Open()
                Dim drdReader As SqlDataReader
                drdReader = cmdCommand.ExecuteReader()
                If drdReader.Read = True Then
                    drdReader.Close()
                    'good record to update
                    sqlQuery = "UPDATE MAAddresses SET MAA_IsDeleted=@MAA_IsDeleted WHERE MAA_ItemStamp=@MAA_ItemStamp"
                    Dim cmdCommand2 As New SqlCommand(sqlQuery, cnConnection)
                    ' The object's own flag is set before the write, so it reads True even if
                    ' ExecuteNonQuery then throws.
                    _IsDeleted = True
                    cmdCommand2.Parameters.AddWithValue("@MAA_ItemStamp", _ItemStamp)
                    cmdCommand2.Parameters.AddWithValue("@MAA_IsDeleted", _IsDeleted)
                    ' Only the deleted flag changes; all other columns keep their stored values,
                    ' whatever this object's properties hold.
                    Dim intAffectedRecords As Integer = cmdCommand2.ExecuteNonQuery
                    cnConnection.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return intAffectedRecords
                Else
                    'That means that the record was inserted from VOYAGER so we cannot update it
                    drdReader.Close()
                    cnConnection.Close()
                    ExportLogger.Synchronized = "Err"
                    ' A missing row is logged with SyncError -3, distinct from the -2 of
                    ' UpdateEdit, so the logger shows which operation failed.
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return -3
                End If

            Catch ex As Exception
                cnConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMAAddress_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Exit Function
            End Try

        Else
            'Did not get a connection string
            ExportLogger.Synchronized = "Err"
            ' Same -4 handling as the other two update methods, so callers can treat a missing
            ' connection string uniformly.
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function
End Class
