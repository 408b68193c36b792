' Maps one row of the MATransfers table, keyed by TRA_ItemStamp, onto an object: it reads the row,
' writes it back as an insert, a full update or a soft delete, and mails the destination vessel
' about the transfer. The first constructor builds a new transfer from the current user and the
' first vessel in the ZALVINIA vessel list. The second reloads a stored row by item stamp, or
' falls back to defaults. UpdateNew, UpdateEdit and UpdateDelete each look the row up by item
' stamp first, pick a return code from whether it exists, and record the outcome on the
' clsExportLogger the constructor created. SendMail relies on the Vessel and PartTransferred
' objects the constructor set up, and on the destination fields being filled.
Imports System.Data.SqlClient

''' <summary>
''' Auto-implemented properties get underscore backing fields such as _ItemStamp, and the
''' constructors assign those fields directly. The connection string used for every MATransfers read
''' and write is VesselsConnectionString, not ConnectionStringVessel.
''' </summary>
Public Class _clsExMATransfer
    Implements IDisposable

    ''' <summary>
    ''' Item stamp of the export-log entry that this transfer's sync outcome is written to. It is
    ''' passed straight to the clsExportLogger constructor.
    ''' </summary>
    Public Property ExportLoggerItemStamp As String
    ''' <summary>
    ''' Primary key of the MATransfers row. Every SELECT, UPDATE and INSERT in this class matches on
    ''' it, so changing it after loading points the object at a different row.
    ''' </summary>
    Public Property ItemStamp As String
    Public Property IsDeleted As Boolean
    Public Property Status As String
    Public Property TransferItemType As String
    ''' <summary>
    ''' Both constructors default this to "WithReturn" whenever no stored row supplies a value.
    ''' </summary>
    Public Property TransferType As String
    Public Property LocationVesselNameFrom As String
    Public Property LocationVesselDepartmentFrom As String
    Public Property LocationVesselNameTo As String
    Public Property LocationVesselDepartmentTo As String
    Public Property TransferDate As Date
    ''' <summary>
    ''' Defaults to True for new or unfound transfers, but to False when the stored column is NULL.
    ''' </summary>
    Public Property IsTransferReturnDate As Boolean
    Public Property ReturnDate As Date
    Public Property TransferItemItemStamp As String
    Public Property TransferItemNumber As String
    Public Property TransferItemName As String
    Public Property UnitItemStamp As String
    ''' <summary>
    ''' When loaded from the database, the value is converted implicitly from the column value. A
    ''' NULL column becomes 0.
    ''' </summary>
    Public Property QuantityTransfered As Integer
    Public Property QuantityReturned As Integer
    Public Property TransferUserSignature As String
    Public Property Remarks As String
    Public Property DateModified As Date

    ''' <summary>
    ''' Connection string for the database holding MATransfers. An empty value makes the update
    ''' methods return -4 without touching the database.
    ''' </summary>
    Public Property VesselsConnectionString As String
    Public Property ConnectionStringVessel As String
    ''' <summary>
    ''' Source vessel. Its Voyager mail settings supply the sender and SMTP server in SendMail.
    ''' </summary>
    Public Vessel As clsVessel
    ''' <summary>
    ''' Component named by TransferItemItemStamp. It is created empty here and filled only when
    ''' SendMail calls LoadByItemStamp.
    ''' </summary>
    Public PartTransferred As clsMAComponent
    ''' <summary>
    ''' Log entry that receives Synchronized, SyncError and SyncFileName after each update attempt,
    ''' so the export log shows whether this record was applied.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a new, unsaved transfer. It gets a fresh GUID stamp, the current user's department
    ''' and signature, and today's dates. The source vessel name comes from the first entry of the
    ''' global vessel list, not from parVessel, even though parVessel becomes the Vessel used for
    ''' mail settings.
    ''' </summary>
    Public Sub New(parVessel As clsVessel, ByVal ExportLoggerItemStamp As String, ByVal VesselsConnectionString As String, ByVal DatabaseConnectionString As String)
        ' The logger is created before anything else. Every later update path writes to it and
        ' assumes it exists.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID gives the new row a unique key, so UpdateNew's existence check finds no
        ' match and inserts.
        _ItemStamp = Guid.NewGuid.ToString
        _IsDeleted = False
        _Status = "Active"
        _TransferItemType = ""
        _TransferType = "WithReturn"
        ' ElementAt(0) takes the first entry of the Vessels collection. An empty collection makes
        ' ElementAt throw, and construction then fails.
        _LocationVesselNameFrom = IXNOVO.frmZALVINIA.ZALVINIA.Vessels.ElementAt(0).Value.VesselName
        _LocationVesselDepartmentFrom = IXNOVO.frmZALVINIA.ZALVINIA.User.Department
        _LocationVesselNameTo = ""
        _LocationVesselDepartmentTo = ""
        _TransferDate = Date.Today
        ' New transfers default to expecting a return, with the return date also set to today.
        _IsTransferReturnDate = True
        _ReturnDate = Date.Today
        _TransferItemItemStamp = ""
        _TransferItemNumber = ""
        _TransferItemName = ""
        _UnitItemStamp = ""
        _QuantityTransfered = 0
        _QuantityReturned = 0
        _TransferUserSignature = IXNOVO.frmZALVINIA.ZALVINIA.User.UserSignature
        _Remarks = ""
        _DateModified = Date.Now
        ' Subtracts the current millisecond count. For example, 10:15:30.742 loses 742 ms and
        ' becomes 10:15:30 plus any sub-millisecond ticks. The update methods repeat this step
        ' before writing.
        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
        _VesselsConnectionString = VesselsConnectionString
        _ConnectionStringVessel = DatabaseConnectionString

        Vessel = parVessel
        ' The component is bound to the vessel's own database connection and language. It stays
        ' unloaded until SendMail asks for the transferred part.
        PartTransferred = New clsMAComponent(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False)

    End Sub

    ''' <summary>
    ''' Reloads a transfer by item stamp. An empty ItemStamp creates a new transfer with a fresh
    ''' GUID. A non-empty stamp with an empty VesselsConnectionString, or a stamp that matches no
    ''' row, keeps that stamp and fills defaults, so a later UpdateNew would insert under the given
    ''' stamp.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselsConnectionString As String, ByVal DatabaseConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, DatabaseConnectionString)

        ' An empty stamp skips the database entirely and goes to the fresh-GUID branch at the end.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = VesselsConnectionString
            _ConnectionStringVessel = DatabaseConnectionString

            ' Without a connection string there is nowhere to read from, so defaults are used
            ' instead of a lookup.
            If _VesselsConnectionString <> "" Then
                Dim connString As String = _VesselsConnectionString
                Dim conn As New SqlConnection(connString)
                Dim sqlString As String = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
                Dim command As New SqlCommand(sqlString, conn)

                ' A parameterised value keeps the stamp out of the SQL text. The same pattern
                ' repeats in every query here.
                command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)

                Try
                    conn.Open()

                    Dim reader As SqlDataReader = command.ExecuteReader

                    ' Only the first matching row is read. Any further rows with the same stamp
                    ' are ignored.
                    If reader.Read Then
                        ' Each column is checked for DBNull before conversion. A NULL string
                        ' becomes "", a NULL date becomes today, a NULL count becomes 0, and a
                        ' NULL flag becomes False.
                        If reader("TRA_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = reader("TRA_ItemStamp").ToString
                        End If

                        If reader("TRA_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            ' Direct assignment relies on VB's implicit conversion of the column
                            ' value to Boolean. A non-boolean column type would throw and land in
                            ' the Catch below.
                            _IsDeleted = reader("TRA_IsDeleted")
                        End If

                        If reader("TRA_Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = reader("TRA_Status").ToString
                        End If

                        If reader("TRA_TransferItemType") Is DBNull.Value Then
                            _TransferItemType = ""
                        Else
                            _TransferItemType = reader("TRA_TransferItemType").ToString
                        End If

                        If reader("TRA_TransferType") Is DBNull.Value Then
                            _TransferType = ""
                        Else
                            _TransferType = reader("TRA_TransferType").ToString
                        End If

                        If reader("TRA_LocationVesselNameFrom") Is DBNull.Value Then
                            _LocationVesselNameFrom = ""
                        Else
                            _LocationVesselNameFrom = reader("TRA_LocationVesselNameFrom").ToString
                        End If

                        If reader("TRA_LocationVesselDepartmentFrom") Is DBNull.Value Then
                            _LocationVesselDepartmentFrom = ""
                        Else
                            _LocationVesselDepartmentFrom = reader("TRA_LocationVesselDepartmentFrom").ToString
                        End If

                        If reader("TRA_LocationVesselNameTo") Is DBNull.Value Then
                            _LocationVesselNameTo = ""
                        Else
                            _LocationVesselNameTo = reader("TRA_LocationVesselNameTo").ToString
                        End If

                        If reader("TRA_LocationVesselDepartmentTo") Is DBNull.Value Then
                            _LocationVesselDepartmentTo = ""
                        Else
                            _LocationVesselDepartmentTo = reader("TRA_LocationVesselDepartmentTo").ToString
                        End If

                        ' A NULL transfer date falls back to today rather than to Date's minimum
                        ' value.
                        If reader("TRA_TransferDate") Is DBNull.Value Then
                            _TransferDate = Date.Today
                        Else
                            _TransferDate = reader("TRA_TransferDate")
                        End If

                        If reader("TRA_IsTransferReturnDate") Is DBNull.Value Then
                            _IsTransferReturnDate = False
                        Else
                            _IsTransferReturnDate = reader("TRA_IsTransferReturnDate")
                        End If

                        If reader("TRA_ReturnDate") Is DBNull.Value Then
                            _ReturnDate = Date.Today
                        Else
                            _ReturnDate = reader("TRA_ReturnDate")
                        End If

                        If reader("TRA_TransferItemItemStamp") Is DBNull.Value Then
                            _TransferItemItemStamp = ""
                        Else
                            _TransferItemItemStamp = reader("TRA_TransferItemItemStamp").ToString
                        End If

                        If reader("TRA_TransferItemNumber") Is DBNull.Value Then
                            _TransferItemNumber = ""
                        Else
                            _TransferItemNumber = reader("TRA_TransferItemNumber").ToString
                        End If

                        If reader("TRA_TransferItemName") Is DBNull.Value Then
                            _TransferItemName = ""
                        Else
                            _TransferItemName = reader("TRA_TransferItemName").ToString
                        End If

                        If reader("TRA_UnitItemStamp") Is DBNull.Value Then
                            _UnitItemStamp = ""
                        Else
                            _UnitItemStamp = reader("TRA_UnitItemStamp").ToString
                        End If

                        If reader("TRA_QuantityTransfered") Is DBNull.Value Then
                            _QuantityTransfered = 0
                        Else
                            _QuantityTransfered = reader("TRA_QuantityTransfered")
                        End If

                        If reader("TRA_QuantityReturned") Is DBNull.Value Then
                            _QuantityReturned = 0
                        Else
                            _QuantityReturned = reader("TRA_QuantityReturned")
                        End If

                        If reader("TRA_TransferUserSignature") Is DBNull.Value Then
                            _TransferUserSignature = ""
                        Else
                            _TransferUserSignature = reader("TRA_TransferUserSignature").ToString
                        End If

                        If reader("TRA_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("TRA_Remarks").ToString
                        End If

                        ' A missing modification time is replaced by the current time with
                        ' milliseconds removed, as in the first constructor.
                        If reader("TRA_DateModified") Is DBNull.Value Then
                            _DateModified = Date.Now
                            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                        Else
                            _DateModified = reader("TRA_DateModified")
                        End If

                        ' The source vessel is looked up by the stored source vessel name.
                        ' PartTransferred is then built from that vessel's connection strings and
                        ' language.
                        Vessel = New clsVessel(New clsVesselPathCollection)
                        Vessel.LoadByName(_LocationVesselNameFrom)
                        PartTransferred = New clsMAComponent(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False)
                    Else
                        ' When no row exists, the passed stamp is kept and the other fields get
                        ' new-transfer defaults. Unlike the first constructor, the source vessel
                        ' name is left empty.
                        _IsDeleted = False
                        _Status = "Active"
                        _TransferItemType = ""
                        _TransferType = "WithReturn"
                        _LocationVesselNameFrom = ""
                        _LocationVesselDepartmentFrom = IXNOVO.frmZALVINIA.ZALVINIA.User.Department
                        _LocationVesselNameTo = ""
                        _LocationVesselDepartmentTo = ""
                        _TransferDate = Date.Today
                        _IsTransferReturnDate = True
                        _ReturnDate = Date.Today
                        _TransferItemItemStamp = ""
                        _TransferItemNumber = ""
                        _TransferItemName = ""
                        _UnitItemStamp = ""
                        _QuantityTransfered = 0
                        _QuantityReturned = 0
                        _TransferUserSignature = IXNOVO.frmZALVINIA.ZALVINIA.User.UserSignature
                        _Remarks = ""
                        _DateModified = Date.Now
                        _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)

                        ' With no source vessel name to load, Vessel is an unloaded clsVessel.
                        ' PartTransferred is built from whatever connection settings that unloaded
                        ' vessel carries.
                        Vessel = New clsVessel(New clsVesselPathCollection)
                        PartTransferred = New clsMAComponent(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False)
                    End If
                    reader.Close()
                    conn.Close()
                Catch ex As Exception
                    conn.Close()
                    ' The caption names the class and this constructor so the error dialog can be
                    ' traced back here.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMATransfer_New_2", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            Else
                ' No connection string: same defaults as the not-found case, keeping the caller's
                ' stamp.
                _IsDeleted = False
                _Status = "Active"
                _TransferItemType = ""
                _TransferType = "WithReturn"
                _LocationVesselNameFrom = ""
                _LocationVesselDepartmentFrom = IXNOVO.frmZALVINIA.ZALVINIA.User.Department
                _LocationVesselNameTo = ""
                _LocationVesselDepartmentTo = ""
                _TransferDate = Date.Today
                _IsTransferReturnDate = True
                _ReturnDate = Date.Today
                _TransferItemItemStamp = ""
                _TransferItemNumber = ""
                _TransferItemName = ""
                _UnitItemStamp = ""
                _QuantityTransfered = 0
                _QuantityReturned = 0
                _TransferUserSignature = IXNOVO.frmZALVINIA.ZALVINIA.User.UserSignature
                _Remarks = ""
                _DateModified = Date.Now
                _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)

                Vessel = New clsVessel(New clsVesselPathCollection)
                PartTransferred = New clsMAComponent(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False)
                Exit Sub
            End If
        Else
            ' Empty stamp: a new GUID key, plus defaults identical to the not-found case. Only
            ' VesselsConnectionString is stored from the arguments here.
            _ItemStamp = Guid.NewGuid.ToString
            _IsDeleted = False
            _Status = "Active"
            _TransferItemType = ""
            _TransferType = "WithReturn"
            _LocationVesselNameFrom = ""
            _LocationVesselDepartmentFrom = IXNOVO.frmZALVINIA.ZALVINIA.User.Department
            _LocationVesselNameTo = ""
            _LocationVesselDepartmentTo = ""
            _TransferDate = Date.Today
            _IsTransferReturnDate = True
            _ReturnDate = Date.Today
            _TransferItemItemStamp = ""
            _TransferItemNumber = ""
            _TransferItemName = ""
            _UnitItemStamp = ""
            _QuantityTransfered = 0
            _QuantityReturned = 0
            _TransferUserSignature = IXNOVO.frmZALVINIA.ZALVINIA.User.UserSignature
            _Remarks = ""
            _DateModified = Date.Now
            _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
            _VesselsConnectionString = VesselsConnectionString

            ' As in the other fallback branches, the vessel is unloaded, so PartTransferred gets
            ' that vessel's unset connection settings.
            Vessel = New clsVessel(New clsVesselPathCollection)
            PartTransferred = New clsMAComponent(Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString, Vessel.VesselStatus.DBLanguage, False)
        End If
    End Sub

    ' *******************************************
    ' UPDATE NEW
    ' *******************************************
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        ' Inserts this transfer as a new row. It returns the ExecuteNonQuery row count on success,
        ' -1 if a row with the same stamp already exists, and -4 if there is no connection string.
        ' In every branch the export log records "Y" or "Err" together with SyncFileName.
        If _VesselsConnectionString <> "" Then
            Dim connString As String = _VesselsConnectionString
            Dim conn As New SqlConnection(connString)
            ' The existence check comes first so that a replayed sync file does not insert a
            ' duplicate stamp. Instead it is logged as error -1.
            Dim sqlString As String = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            Dim command As New SqlCommand(sqlString, conn)

            command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader = command.ExecuteReader

                ' The reader must be closed before the connection is reused for the INSERT,
                ' because one connection cannot run a second command while a reader is open on it.
                If reader.Read = False Then
                    reader.Close()

                    ' VALUES without a column list fills columns by position. The table's column
                    ' order must therefore match these 21 parameters exactly, from TRA_ItemStamp
                    ' through TRA_DateModified.
                    sqlString = "INSERT INTO MATransfers VALUES (@TRA_ItemStamp, @TRA_IsDeleted, @TRA_Status, @TRA_TransferItemType, @TRA_TransferType, @TRA_LocationVesselNameFrom, @TRA_LocationVesselDepartmentFrom, @TRA_LocationVesselNameTo, @TRA_LocationVesselDepartmentTo, @TRA_TransferDate, @TRA_IsTransferReturnDate, @TRA_ReturnDate, @TRA_TransferItemItemStamp, @TRA_TransferItemNumber, @TRA_TransferItemName, @TRA_UnitItemStamp, @TRA_QuantityTransfered, @TRA_QuantityReturned, @TRA_TransferUserSignature, @TRA_Remarks, @TRA_DateModified)"
                    command = New SqlCommand(sqlString, conn)

                    command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@TRA_IsDeleted", _IsDeleted)
                    command.Parameters.AddWithValue("@TRA_Status", _Status)
                    command.Parameters.AddWithValue("@TRA_TransferItemType", _TransferItemType)
                    command.Parameters.AddWithValue("@TRA_TransferType", _TransferType)
                    command.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", _LocationVesselNameFrom)
                    command.Parameters.AddWithValue("@TRA_LocationVesselDepartmentFrom", _LocationVesselDepartmentFrom)
                    command.Parameters.AddWithValue("@TRA_LocationVesselNameTo", _LocationVesselNameTo)
                    command.Parameters.AddWithValue("@TRA_LocationVesselDepartmentTo", _LocationVesselDepartmentTo)
                    command.Parameters.AddWithValue("@TRA_TransferDate", _TransferDate)
                    command.Parameters.AddWithValue("@TRA_IsTransferReturnDate", _IsTransferReturnDate)
                    command.Parameters.AddWithValue("@TRA_ReturnDate", _ReturnDate)
                    command.Parameters.AddWithValue("@TRA_TransferItemItemStamp", _TransferItemItemStamp)
                    command.Parameters.AddWithValue("@TRA_TransferItemNumber", _TransferItemNumber)
                    command.Parameters.AddWithValue("@TRA_TransferItemName", _TransferItemName)
                    command.Parameters.AddWithValue("@TRA_UnitItemStamp", _UnitItemStamp)
                    command.Parameters.AddWithValue("@TRA_QuantityTransfered", _QuantityTransfered)
                    command.Parameters.AddWithValue("@TRA_QuantityReturned", _QuantityReturned)
                    command.Parameters.AddWithValue("@TRA_TransferUserSignature", _TransferUserSignature)
                    command.Parameters.AddWithValue("@TRA_Remarks", _Remarks)
                    ' Strips any milliseconds a caller may have set on DateModified. After the
                    ' constructors this subtracts 0 and changes nothing.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    command.Parameters.AddWithValue("@TRA_DateModified", _DateModified)

                    ' The row count from the INSERT becomes the return value, normally 1 for one
                    ' inserted row.
                    Dim ReturnCode As Integer = command.ExecuteNonQuery
                    conn.Close()

                    ' The log entry is marked synchronized only after the insert has run without
                    ' throwing.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnCode
                Else
                    ' Stamp already present: nothing is written, and the log entry records error
                    ' -1.
                    reader.Close()
                    conn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1
                End If
            Catch ex As Exception
                ' On any exception, the error is shown to the user and the exception message is
                ' stored as the log entry's SyncError.
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMATransfer_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ' The -4 code for a missing connection string is shared by all three update methods.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ' *******************************************
    ' UPDATE EDIT
    ' *******************************************
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        ' Overwrites every column of the existing row except TRA_IsDeleted, which only
        ' UpdateDelete changes. It returns the row count on success, -2 if no row has this stamp,
        ' and -4 if there is no connection string, and logs the outcome like UpdateNew.
        If _VesselsConnectionString <> "" Then
            Dim connString As String = _VesselsConnectionString
            Dim conn As New SqlConnection(connString)
            Dim sqlString As String = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            Dim command As New SqlCommand(sqlString, conn)

            command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader = command.ExecuteReader

                ' An edit is applied only when the row already exists. A missing row is logged as
                ' -2 rather than inserted.
                If reader.Read Then
                    reader.Close()

                    ' TRA_ItemStamp is set to the same value the WHERE clause matches, so the key
                    ' does not change. Named parameters make the order of the AddWithValue calls
                    ' irrelevant here.
                    sqlString = "UPDATE MATransfers SET TRA_ItemStamp=@TRA_ItemStamp, TRA_Status=@TRA_Status, TRA_TransferItemType=@TRA_TransferItemType, TRA_TransferType=@TRA_TransferType, TRA_LocationVesselNameFrom=@TRA_LocationVesselNameFrom, TRA_LocationVesselDepartmentFrom=@TRA_LocationVesselDepartmentFrom, TRA_LocationVesselNameTo=@TRA_LocationVesselNameTo, TRA_LocationVesselDepartmentTo=@TRA_LocationVesselDepartmentTo, TRA_TransferDate=@TRA_TransferDate, TRA_IsTransferReturnDate=@TRA_IsTransferReturnDate, TRA_ReturnDate=@TRA_ReturnDate, TRA_TransferItemItemStamp=@TRA_TransferItemItemStamp, TRA_TransferItemNumber=@TRA_TransferItemNumber, TRA_TransferItemName=@TRA_TransferItemName, TRA_UnitItemStamp=@TRA_UnitItemStamp, TRA_QuantityTransfered=@TRA_QuantityTransfered, TRA_QuantityReturned=@TRA_QuantityReturned, TRA_TransferUserSignature=@TRA_TransferUserSignature, TRA_Remarks=@TRA_Remarks, TRA_DateModified=@TRA_DateModified WHERE TRA_ItemStamp=@TRA_ItemStamp"
                    command = New SqlCommand(sqlString, conn)

                    command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@TRA_Status", _Status)
                    command.Parameters.AddWithValue("@TRA_TransferItemType", _TransferItemType)
                    command.Parameters.AddWithValue("@TRA_TransferType", _TransferType)
                    command.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", _LocationVesselNameFrom)
                    command.Parameters.AddWithValue("@TRA_LocationVesselDepartmentFrom", _LocationVesselDepartmentFrom)
                    command.Parameters.AddWithValue("@TRA_LocationVesselNameTo", _LocationVesselNameTo)
                    command.Parameters.AddWithValue("@TRA_LocationVesselDepartmentTo", _LocationVesselDepartmentTo)
                    command.Parameters.AddWithValue("@TRA_TransferDate", _TransferDate)
                    command.Parameters.AddWithValue("@TRA_IsTransferReturnDate", _IsTransferReturnDate)
                    command.Parameters.AddWithValue("@TRA_ReturnDate", _ReturnDate)
                    command.Parameters.AddWithValue("@TRA_TransferItemItemStamp", _TransferItemItemStamp)
                    command.Parameters.AddWithValue("@TRA_TransferItemNumber", _TransferItemNumber)
                    command.Parameters.AddWithValue("@TRA_TransferItemName", _TransferItemName)
                    command.Parameters.AddWithValue("@TRA_UnitItemStamp", _UnitItemStamp)
                    command.Parameters.AddWithValue("@TRA_QuantityTransfered", _QuantityTransfered)
                    command.Parameters.AddWithValue("@TRA_QuantityReturned", _QuantityReturned)
                    command.Parameters.AddWithValue("@TRA_TransferUserSignature", _TransferUserSignature)
                    command.Parameters.AddWithValue("@TRA_Remarks", _Remarks)
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    command.Parameters.AddWithValue("@TRA_DateModified", _DateModified)

                    Dim ReturnCode As Integer = command.ExecuteNonQuery
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnCode
                Else
                    reader.Close()
                    conn.Close()

                    ' Row not found: nothing is written, and the log entry records error -2.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2
                End If
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMATransfer_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ' *******************************************
    ' UPDATE DELETE
    ' *******************************************
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        ' Soft-deletes the row by setting TRA_IsDeleted and writing DateModified, leaving all
        ' other columns as they are. It returns the row count, -3 if the stamp is not found, and
        ' -4 if there is no connection string.
        If _VesselsConnectionString <> "" Then
            Dim connString As String = _VesselsConnectionString
            Dim conn As New SqlConnection(connString)
            Dim sqlString As String = "SELECT * FROM MATransfers WHERE TRA_ItemStamp=@TRA_ItemStamp"
            Dim command As New SqlCommand(sqlString, conn)

            command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)

            Try
                conn.Open()

                Dim reader As SqlDataReader = command.ExecuteReader

                If reader.Read Then
                    reader.Close()

                    ' Only two columns change, so a deleted transfer keeps its data and can still
                    ' be read back, with IsDeleted True.
                    sqlString = "UPDATE MATransfers SET TRA_IsDeleted=@TRA_IsDeleted, TRA_DateModified=@TRA_DateModified WHERE TRA_ItemStamp=@TRA_ItemStamp"
                    command = New SqlCommand(sqlString, conn)

                    ' The in-memory flag is set before the write so that the object matches the
                    ' row once the update succeeds. It stays True even if ExecuteNonQuery then
                    ' throws.
                    _IsDeleted = True

                    command.Parameters.AddWithValue("@TRA_ItemStamp", _ItemStamp)
                    command.Parameters.AddWithValue("@TRA_IsDeleted", _IsDeleted)
                    ' DateModified is written as the object holds it, minus milliseconds. It is
                    ' not refreshed to the current time.
                    _DateModified = _DateModified.AddMilliseconds(-_DateModified.Millisecond)
                    command.Parameters.AddWithValue("@TRA_DateModified", _DateModified)

                    ' The returned count is the number of rows matching the stamp, normally 1.
                    Dim ReturnCode As Integer = command.ExecuteNonQuery
                    conn.Close()

                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return ReturnCode
                Else
                    reader.Close()
                    conn.Close()

                    ' Row not found: nothing is written, and the log entry records error -3.
                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -3
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -3
                End If
            Catch ex As Exception
                conn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMATransfer_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4
        End If
    End Function

    ' *******************************************
    ' SEND MAIL
    ' -1 - no destination vessel or department
    ' -2 - problem with recepient's address
    ' -3 - problem with e-mail message
    ' *******************************************
    Public Function SendMail() As Integer
        ' Starts at 0, which is also the success result when the message is sent.
        Dim ReturnCode As Integer = 0
        ' Separate vessel object for the destination. Vessel stays the source, whose mail settings
        ' send the message.
        Dim Vessel1 As New clsVessel(New clsVesselPathCollection)

        Try
            ' Both destination vessel and department must be filled, otherwise the method returns
            ' -1 without loading anything.
            If _LocationVesselNameTo <> "" And _LocationVesselDepartmentTo <> "" Then
                ' The part is loaded only now, so its number, title, code number and unit are
                ' current when the subject and body are built.
                PartTransferred.LoadByItemStamp(_TransferItemItemStamp)
                Vessel1.LoadByName(_LocationVesselNameTo)

                ' Needs both a sender address on the source vessel and a mailbox on the
                ' destination vessel. If either is empty the method returns -2.
                If Vessel.VoyagerMailAddress <> "" And Vessel1.VesselMailAddress <> "" Then
                    ' Sends through the source vessel's SMTP server on port 25, using that
                    ' vessel's login and password and an encrypted session.
                    Dim smtpClient As System.Net.Mail.SmtpClient = New System.Net.Mail.SmtpClient(Vessel.VoyagerSMTPServer, 25)
                    smtpClient.Credentials = New System.Net.NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                    smtpClient.EnableSsl = True

                    ' MailAddress parses the destination address here. A malformed address throws
                    ' before the send and is handled by the outer Catch.
                    Dim address As New System.Net.Mail.MailAddress(Vessel1.VesselMailAddress)

                    Dim mailMessage As New System.Net.Mail.MailMessage
                    mailMessage.From = New System.Net.Mail.MailAddress(Vessel.VoyagerMailAddress)
                    mailMessage.[To].Add(address)
                    mailMessage.IsBodyHtml = False
                    ' For example, source vessel A in department Deck, sending part 12 titled
                    ' Pump, gives the subject "Transfer from A (Deck) part: 12 (Pump)".
                    mailMessage.Subject = "Transfer from " + _LocationVesselNameFrom + " (" + _LocationVesselDepartmentFrom + ") part: " + PartTransferred.ComponentNumber + " (" + PartTransferred.ComponentTitleUni + ")"
                    ' The body names the sender signature, part number, title, code number and
                    ' transferred quantity with its unit. It tells the receiver to book the
                    ' quantity into stock with the return-to-stock function.
                    mailMessage.Body = "VOYAGER message - do not respond." + vbLf + vbLf + "Transfer from:  " + _LocationVesselNameFrom + " (" + _LocationVesselDepartmentFrom + ") - announced by: " + _TransferUserSignature + vbLf + "Part: " + PartTransferred.ComponentNumber + " " + PartTransferred.ComponentTitleUni + vbLf + "Code number: " + PartTransferred.CodeNumber + vbLf + _QuantityTransfered.ToString + " [" + PartTransferred.Unit.UnitTitle + "]" + vbLf + vbLf + "Find spare part in your VOYAGER system and use 'return to stock' function to receive transferred quantity."

                    Try
                        ' Only failures of the actual send are mapped to -3. Earlier failures go
                        ' to the outer Catch instead.
                        smtpClient.Send(mailMessage)
                        ReturnCode = 0
                    Catch ex As Exception
                        ReturnCode = -3
                    End Try

                    ' The message and client are disposed only on this path. The -1 and -2 paths
                    ' never create them.
                    mailMessage.Dispose()
                    smtpClient.Dispose()
                Else
                    ' Sender or recipient mailbox missing: no mail is built.
                    ReturnCode = -2
                End If
            Else
                ' No destination vessel or department: nothing is loaded or sent.
                ReturnCode = -1
            End If
        Catch ex As Exception
            ' Adds one to whatever code is current. An exception raised before the send, such as
            ' from loading or from MailAddress, finds ReturnCode still 0 and yields 1.
            ReturnCode += 1
        End Try

        Return ReturnCode
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once by Dispose. Later calls then do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the flag changes. No connection, logger or mail object is released here.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object. The class declares none, so
        ' this has no further effect here.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
