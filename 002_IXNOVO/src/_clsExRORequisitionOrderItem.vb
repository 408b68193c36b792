' Holds one ROItems row in private fields, keyed by a GUID-string item stamp, and writes it back
' to the vessel database in one of three ways. It can insert the row when the stamp is absent,
' overwrite it when present, or soft-delete it by setting only the deleted flag. One constructor
' starts a new item with a fresh stamp and default values; the other loads the row for a given
' stamp and falls back to defaults when none matches. Each write method first looks the stamp up
' with a SELECT and sends the fields as they stand at call time. It then records its outcome on
' ExportLogger (synchronized flag, error code, sync file name) on every path except an exception,
' and returns a row count or a negative code.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExRORequisitionOrderItem : Implements IDisposable

    ' Properties
    Private _ExportLoggerItemStamp As String
    Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Key matched against ROI_ItemStamp in every query here: a freshly generated GUID string for
    ''' new items, or the caller's stamp when loading an existing row.
    ''' </summary>
    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property


    ''' <summary>
    ''' Written to the database only by UpdateNew's INSERT and by UpdateDelete, which forces it to
    ''' True; UpdateEdit's SET list leaves ROI_IsDeleted out.
    ''' </summary>
    Private _IsDeleted As Boolean
    Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    Private _IsSplited As Boolean
    Property IsSplited() As Boolean
        Get
            Return _IsSplited
        End Get
        Set(ByVal value As Boolean)
            _IsSplited = value
        End Set
    End Property

    Private _IsCanceled As Boolean
    Property IsCanceled() As Boolean
        Get
            Return _IsCanceled
        End Get
        Set(ByVal value As Boolean)
            _IsCanceled = value
        End Set
    End Property

    ''' <summary>
    ''' Empty for a new item or when the column is NULL in the database, never Nothing after a
    ''' successful load.
    ''' </summary>
    Private _RequisitionOrderNumber As String
    Property RequisitionOrderNumber() As String
        Get
            Return _RequisitionOrderNumber
        End Get
        Set(ByVal value As String)
            _RequisitionOrderNumber = value
        End Set
    End Property

    Private _Count As Integer
    Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property

    Private _ComponentNumber As String
    Property ComponentNumber() As String
        Get
            Return _ComponentNumber
        End Get
        Set(ByVal value As String)
            _ComponentNumber = value
        End Set
    End Property

    Private _ComponentTitle As String
    Property ComponentTitle() As String
        Get
            Return _ComponentTitle
        End Get
        Set(ByVal value As String)
            _ComponentTitle = value
        End Set
    End Property


    Private _CodeNumber As String
    Property CodeNumber() As String
        Get
            Return _CodeNumber
        End Get
        Set(ByVal value As String)
            _CodeNumber = value
        End Set
    End Property

    Private _CatalogNumber As String
    Property CatalogNumber() As String
        Get
            Return _CatalogNumber
        End Get
        Set(ByVal value As String)
            _CatalogNumber = value
        End Set
    End Property

    Private _OwnerNumber As String
    Property OwnerNumber() As String
        Get
            Return _OwnerNumber
        End Get
        Set(ByVal value As String)
            _OwnerNumber = value
        End Set
    End Property

    Private _UnitTitle As String
    Property UnitTitle() As String
        Get
            Return _UnitTitle
        End Get
        Set(ByVal value As String)
            _UnitTitle = value
        End Set
    End Property

    Private _QuantityOrdered As Integer
    Property QuantityOrdered() As Integer
        Get
            Return _QuantityOrdered
        End Get
        Set(ByVal value As Integer)
            _QuantityOrdered = value
        End Set
    End Property

    Private _QuantityExpected As Integer
    Property QuantityExpected() As Integer
        Get
            Return _QuantityExpected
        End Get
        Set(ByVal value As Integer)
            _QuantityExpected = value
        End Set
    End Property

    ''' <summary>
    ''' Single keeps only about seven significant digits, so prices with more digits are rounded
    ''' when loaded into this field or sent back.
    ''' </summary>
    Private _UnitPrice As Single
    Property UnitPrice() As Single
        Get
            Return _UnitPrice
        End Get
        Set(ByVal value As Single)
            _UnitPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and written exactly as assigned; nothing in this class computes it from UnitPrice and
    ''' QuantityOrdered.
    ''' </summary>
    Private _OrderItemValue As Single
    Property OrderItemValue() As Single
        Get
            Return _OrderItemValue
        End Get
        Set(ByVal value As Single)
            _OrderItemValue = value
        End Set
    End Property


    Private _Remarks As String
    Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property

    Private _OrderingReason As String
    Property OrderingReason() As String
        Get
            Return _OrderingReason
        End Get
        Set(ByVal value As String)
            _OrderingReason = value
        End Set
    End Property

    Private _SplitFrom As String
    Property SplitFrom() As String
        Get
            Return _SplitFrom
        End Get
        Set(ByVal value As String)
            _SplitFrom = value
        End Set
    End Property

    Private _SplitTo As String
    Property SplitTo() As String
        Get
            Return _SplitTo
        End Get
        Set(ByVal value As String)
            _SplitTo = value
        End Set
    End Property


    ''' <summary>
    ''' Used by every query in this class; an empty value makes each Update method return -4 without
    ''' touching the database. Changing it after construction redirects the queries here but not
    ''' ExportLogger, which received the constructor's value.
    ''' </summary>
    Private _ConnectionString As String
    Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Private _VesselsConnectionString As String
    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Public field built in both constructors; each Update method sets its Synchronized, SyncError
    ''' and SyncFileName, then calls UpdateEditEntry(False) to record the outcome.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts an item that is not yet in ROItems: a fresh GUID stamp, False flags, empty strings
    ''' and zero numbers, for the caller to fill before calling UpdateNew.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        '-- Populate the fields with data
        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A freshly generated GUID matches no existing row, so UpdateNew's SELECT finds nothing
        ' and its INSERT branch runs.
        _ItemStamp = System.Guid.NewGuid.ToString

        '-- Set objects property (dependancies)
        _ConnectionString = VesselConnectionString
        _VesselsConnectionString = VesselsConnectionString

        _IsDeleted = False
        _IsSplited = False
        _IsCanceled = False
        _RequisitionOrderNumber = ""
        _Count = Count
        _ComponentNumber = ""
        _ComponentTitle = ""
        _CodeNumber = ""
        _CatalogNumber = ""
        _OwnerNumber = ""
        _UnitTitle = ""
        _QuantityOrdered = 0
        _QuantityExpected = 0
        _UnitPrice = 0
        _OrderItemValue = 0
        _Remarks = ""
        _OrderingReason = ""
        _SplitFrom = ""
        _SplitTo = ""

    End Sub

    ''' <summary>
    ''' Loads the ROItems row whose ROI_ItemStamp equals ItemStamp; with an empty ItemStamp it
    ''' behaves like the first constructor and generates a new stamp instead.
    ''' </summary>
    Public Sub New(ExportLoggerItemStamp As String, ItemStamp As String, VesselConnectionString As String, VesselsConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)


        ' An empty stamp cannot identify a row, so it takes the new-item branch further down.
        If ItemStamp <> "" Then
            '-- Populate the fields with data
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp

            '-- Set objects property (dependancies)
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString

            '-- 
            '-- Get data from database
            '-- 

            If _ConnectionString <> "" Then
                ' Reached only with a non-empty connection string; otherwise loading is skipped,
                ' and the string fields stay Nothing rather than empty while flags stay False and
                ' numbers 0.
                Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)

                Dim query As String = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
                Dim command As New SqlCommand(query, connection_001)
                ' Parameterized, so the stamp is sent as a value rather than spliced into the SQL
                ' text.
                command.Parameters.AddWithValue("@ROI_ItemStamp", Me._ItemStamp)

                Try
                    connection_001.Open()
                    Dim reader As SqlDataReader = command.ExecuteReader()
                    ' Only the first returned row is read; the stamp is treated as unique.
                    If reader.Read() Then

                        ' Each column is checked for DBNull before use, falling back to False, 0
                        ' or an empty string, because assigning DBNull.Value to a typed field
                        ' would throw. Non-null values are converted implicitly to Boolean,
                        ' Integer or Single, or through ToString for text.
                        If reader("ROI_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = reader("ROI_IsDeleted")
                        End If

                        If reader("ROI_IsSplited") Is DBNull.Value Then
                            _IsSplited = False
                        Else
                            _IsSplited = reader("ROI_IsSplited")
                        End If

                        If reader("ROI_IsCanceled") Is DBNull.Value Then
                            _IsCanceled = False
                        Else
                            _IsCanceled = reader("ROI_IsCanceled")
                        End If

                        If reader("ROI_RequisitionOrderNumber") Is DBNull.Value Then
                            _RequisitionOrderNumber = ""
                        Else
                            _RequisitionOrderNumber = reader("ROI_RequisitionOrderNumber").ToString
                        End If

                        If reader("ROI_Count") Is DBNull.Value Then
                            _Count = 0
                        Else
                            _Count = reader("ROI_Count")
                        End If

                        If reader("ROI_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = reader("ROI_ComponentNumber").ToString
                        End If

                        If reader("ROI_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = reader("ROI_ComponentTitle").ToString
                        End If

                        If reader("ROI_CodeNumber") Is DBNull.Value Then
                            _CodeNumber = ""
                        Else
                            _CodeNumber = reader("ROI_CodeNumber").ToString
                        End If

                        If reader("ROI_CatalogNumber") Is DBNull.Value Then
                            _CatalogNumber = ""
                        Else
                            _CatalogNumber = reader("ROI_CatalogNumber").ToString
                        End If

                        If reader("ROI_OwnerNumber") Is DBNull.Value Then
                            _OwnerNumber = ""
                        Else
                            _OwnerNumber = reader("ROI_OwnerNumber").ToString
                        End If

                        If reader("ROI_UnitTitle") Is DBNull.Value Then
                            _UnitTitle = ""
                        Else
                            _UnitTitle = reader("ROI_UnitTitle").ToString
                        End If

                        If reader("ROI_QuantityOrdered") Is DBNull.Value Then
                            _QuantityOrdered = 0
                        Else
                            _QuantityOrdered = reader("ROI_QuantityOrdered")
                        End If

                        If reader("ROI_QuantityExpected") Is DBNull.Value Then
                            _QuantityExpected = 0
                        Else
                            _QuantityExpected = reader("ROI_QuantityExpected")
                        End If

                        If reader("ROI_UnitPrice") Is DBNull.Value Then
                            _UnitPrice = 0
                        Else
                            _UnitPrice = reader("ROI_UnitPrice")
                        End If

                        If reader("ROI_OrderItemValue") Is DBNull.Value Then
                            _OrderItemValue = 0
                        Else
                            _OrderItemValue = reader("ROI_OrderItemValue")
                        End If

                        If reader("ROI_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = reader("ROI_Remarks").ToString
                        End If

                        If reader("ROI_OrderingReason") Is DBNull.Value Then
                            _OrderingReason = ""
                        Else
                            _OrderingReason = reader("ROI_OrderingReason").ToString
                        End If

                        If reader("ROI_SplitFrom") Is DBNull.Value Then
                            _SplitFrom = ""
                        Else
                            _SplitFrom = reader("ROI_SplitFrom").ToString
                        End If

                        If reader("ROI_SplitTo") Is DBNull.Value Then
                            _SplitTo = ""
                        Else
                            _SplitTo = reader("ROI_SplitTo").ToString
                        End If

                    Else

                        ' No matching row: the given stamp is kept while every other field is
                        ' reset, so a later UpdateNew inserts a new row under that same stamp.
                        _ConnectionString = VesselConnectionString
                        _VesselsConnectionString = VesselsConnectionString

                        _IsDeleted = False
                        _IsSplited = False
                        _IsCanceled = False
                        _RequisitionOrderNumber = ""
                        _Count = 0
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _CodeNumber = ""
                        _CatalogNumber = ""
                        _OwnerNumber = ""
                        _UnitTitle = ""
                        _QuantityOrdered = 0
                        _QuantityExpected = 0
                        _UnitPrice = 0
                        _OrderItemValue = 0
                        _Remarks = ""
                        _OrderingReason = ""
                        _SplitFrom = ""
                        _SplitTo = ""

                    End If
                    ' Reader and connection are closed here on success; on an exception the Catch
                    ' closes the connection instead.
                    reader.Close()
                    connection_001.Close()
                Catch ex As Exception
                    connection_001.Close()
                    ' The error is shown in a DevExpress message box and swallowed, so the object
                    ' is still built, holding whatever fields were filled before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "_clsExRORequisitionOrderItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        Else


            ' Same defaults as the first constructor, with a freshly generated stamp replacing the
            ' empty one.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString

            '-- Set objects property (dependancies)
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString

            _IsDeleted = False
            _IsSplited = False
            _IsCanceled = False
            _RequisitionOrderNumber = ""
            _Count = 0
            _ComponentNumber = ""
            _ComponentTitle = ""
            _CodeNumber = ""
            _CatalogNumber = ""
            _OwnerNumber = ""
            _UnitTitle = ""
            _QuantityOrdered = 0
            _QuantityExpected = 0
            _UnitPrice = 0
            _OrderItemValue = 0
            _Remarks = ""
            _OrderingReason = ""
            _SplitFrom = ""
            _SplitTo = ""
        End If

    End Sub


    ''' <summary>
    ''' Inserts this item into ROItems unless a row with its stamp already exists. Returns the
    ''' inserted row count (normally 1), -1 if the stamp is already present, -4 if the connection
    ''' string is empty, and 0 after an exception, because return_value keeps its default and the
    ''' logger is then left unchanged. Example: an item from the first constructor has a fresh
    ''' stamp, so the SELECT finds nothing, the INSERT runs, Synchronized becomes Y and 1 is
    ''' returned.
    ''' </summary>
    Public Function UpdateNew(SyncFileName As String) As Integer

        Dim return_value As Integer

        '-- 
        '-- Get data from database
        '-- 

        If _ConnectionString <> "" Then

            Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)


            Dim query As String = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command As New SqlCommand(query, connection_001)
            command.Parameters.AddWithValue("@ROI_ItemStamp", Me._ItemStamp)

            Try
                connection_001.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                ' The reader must be closed before another command runs on this connection, since
                ' a SqlConnection allows only one open reader unless multiple active result sets
                ' are enabled.
                If Not reader.Read() Then
                    reader.Close()

                    ' VALUES has no column list, so the values are matched to columns by position.
                    ' Their order here must follow the column order of ROItems, and a column count
                    ' that differs from the table's makes this INSERT fail.
                    query = "INSERT INTO ROItems VALUES (@ROI_ItemStamp, @ROI_IsDeleted, @ROI_IsSplited, @ROI_IsCanceled, @ROI_RequisitionOrderNumber, @ROI_Count, @ROI_ComponentNumber, @ROI_ComponentTitle, @ROI_CodeNumber, @ROI_CatalogNumber, @ROI_OwnerNumber, @ROI_UnitTitle, @ROI_QuantityOrdered, @ROI_QuantityExpected, @ROI_UnitPrice, @ROI_OrderItemValue, @ROI_Remarks, @ROI_OrderingReason, @ROI_SplitFrom, @ROI_SplitTo)"
                    Dim command_2_1 As New SqlCommand(query, connection_001)
                    command_2_1.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                    command_2_1.Parameters.AddWithValue("@ROI_IsDeleted", _IsDeleted)
                    command_2_1.Parameters.AddWithValue("@ROI_IsSplited", _IsSplited)
                    command_2_1.Parameters.AddWithValue("@ROI_IsCanceled", _IsCanceled)
                    command_2_1.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", _RequisitionOrderNumber)
                    command_2_1.Parameters.AddWithValue("@ROI_Count", _Count)
                    command_2_1.Parameters.AddWithValue("@ROI_ComponentNumber", _ComponentNumber)
                    command_2_1.Parameters.AddWithValue("@ROI_ComponentTitle", _ComponentTitle)
                    command_2_1.Parameters.AddWithValue("@ROI_CodeNumber", _CodeNumber)
                    command_2_1.Parameters.AddWithValue("@ROI_CatalogNumber", _CatalogNumber)
                    command_2_1.Parameters.AddWithValue("@ROI_OwnerNumber", _OwnerNumber)
                    command_2_1.Parameters.AddWithValue("@ROI_UnitTitle", _UnitTitle)
                    command_2_1.Parameters.AddWithValue("@ROI_QuantityOrdered", _QuantityOrdered)
                    command_2_1.Parameters.AddWithValue("@ROI_QuantityExpected", _QuantityExpected)
                    command_2_1.Parameters.AddWithValue("@ROI_UnitPrice", _UnitPrice)
                    command_2_1.Parameters.AddWithValue("@ROI_OrderItemValue", _OrderItemValue)
                    command_2_1.Parameters.AddWithValue("@ROI_Remarks", _Remarks)
                    command_2_1.Parameters.AddWithValue("@ROI_OrderingReason", _OrderingReason)
                    command_2_1.Parameters.AddWithValue("@ROI_SplitFrom", _SplitFrom)
                    command_2_1.Parameters.AddWithValue("@ROI_SplitTo", _SplitTo)
                    Dim rows As Integer = command_2_1.ExecuteNonQuery()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ' Success is logged only after ExecuteNonQuery has run, so an exception during
                    ' the INSERT skips logging entirely.
                    ExportLogger.UpdateEditEntry(False)

                    return_value = rows
                    ' Returns from inside the Try; the final Return at the end of the method
                    ' serves the other paths.
                    Return return_value
                Else
                    reader.Close()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Err"
                    ' -1 means the stamp already exists; the same code is stored as text in
                    ' SyncError and returned to the caller.
                    ExportLogger.SyncError = CStr(-1)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    return_value = -1
                End If
            Catch ex As Exception
                connection_001.Close()
                ' The exception text is shown with the method name as caption and is not rethrown,
                ' so the caller sees only the 0 return value.
                XtraMessageBox.Show(ex.Message.ToString, "_clsExRORequisitionOrderItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            '-- Update logger
            ExportLogger.Synchronized = "Err"
            ' -4 means no lookup was possible because the connection string is empty; it is logged
            ' as an error like the other failures.
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            return_value = -4

        End If

        Return return_value

    End Function


    ''' <summary>
    ''' Overwrites the existing ROItems row for this stamp with the current field values. Returns
    ''' the updated row count, -2 if no row has the stamp, -4 without a connection string, and 0
    ''' after an exception. The SET list omits ROI_IsDeleted, so an edit leaves a soft delete in
    ''' place; that flag changes only through UpdateDelete.
    ''' </summary>
    Public Function UpdateEdit(SyncFileName As String) As Integer

        Dim return_value As Integer

        '-- 
        '-- Get data from database
        '-- 

        If _ConnectionString <> "" Then

            Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)


            Dim query As String = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command As New SqlCommand(query, connection_001)
            command.Parameters.AddWithValue("@ROI_ItemStamp", Me._ItemStamp)

            Try
                connection_001.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                If reader.Read() Then
                    reader.Close()

                    ' Setting ROI_ItemStamp to the same value it is matched on leaves the key
                    ' unchanged. The parameters here are bound by name, so their order does not
                    ' matter, unlike the positional VALUES in UpdateNew.
                    query = "UPDATE ROItems SET ROI_ItemStamp=@ROI_ItemStamp, ROI_IsSplited=@ROI_IsSplited, ROI_IsCanceled=@ROI_IsCanceled, ROI_RequisitionOrderNumber=@ROI_RequisitionOrderNumber, ROI_Count=@ROI_Count, ROI_ComponentNumber=@ROI_ComponentNumber, ROI_ComponentTitle=@ROI_ComponentTitle, ROI_CodeNumber=@ROI_CodeNumber, ROI_CatalogNumber=@ROI_CatalogNumber, ROI_OwnerNumber=@ROI_OwnerNumber, ROI_UnitTitle=@ROI_UnitTitle, ROI_QuantityOrdered=@ROI_QuantityOrdered, ROI_QuantityExpected=@ROI_QuantityExpected, ROI_UnitPrice=@ROI_UnitPrice, ROI_OrderItemValue=@ROI_OrderItemValue, ROI_Remarks=@ROI_Remarks, ROI_OrderingReason=@ROI_OrderingReason, ROI_SplitFrom=@ROI_SplitFrom, ROI_SplitTo=@ROI_SplitTo WHERE ROI_ItemStamp=@ROI_ItemStamp"
                    Dim command_7_2 As New SqlCommand(query, connection_001)
                    command_7_2.Parameters.AddWithValue("@ROI_ItemStamp", _ItemStamp)
                    command_7_2.Parameters.AddWithValue("@ROI_IsSplited", _IsSplited)
                    command_7_2.Parameters.AddWithValue("@ROI_IsCanceled", _IsCanceled)
                    command_7_2.Parameters.AddWithValue("@ROI_RequisitionOrderNumber", _RequisitionOrderNumber)
                    command_7_2.Parameters.AddWithValue("@ROI_Count", _Count)
                    command_7_2.Parameters.AddWithValue("@ROI_ComponentNumber", _ComponentNumber)
                    command_7_2.Parameters.AddWithValue("@ROI_ComponentTitle", _ComponentTitle)
                    command_7_2.Parameters.AddWithValue("@ROI_CodeNumber", _CodeNumber)
                    command_7_2.Parameters.AddWithValue("@ROI_CatalogNumber", _CatalogNumber)
                    command_7_2.Parameters.AddWithValue("@ROI_OwnerNumber", _OwnerNumber)
                    command_7_2.Parameters.AddWithValue("@ROI_UnitTitle", _UnitTitle)
                    command_7_2.Parameters.AddWithValue("@ROI_QuantityOrdered", _QuantityOrdered)
                    command_7_2.Parameters.AddWithValue("@ROI_QuantityExpected", _QuantityExpected)
                    command_7_2.Parameters.AddWithValue("@ROI_UnitPrice", _UnitPrice)
                    command_7_2.Parameters.AddWithValue("@ROI_OrderItemValue", _OrderItemValue)
                    command_7_2.Parameters.AddWithValue("@ROI_Remarks", _Remarks)
                    command_7_2.Parameters.AddWithValue("@ROI_OrderingReason", _OrderingReason)
                    command_7_2.Parameters.AddWithValue("@ROI_SplitFrom", _SplitFrom)
                    command_7_2.Parameters.AddWithValue("@ROI_SplitTo", _SplitTo)

                    Dim rows As Integer = command_7_2.ExecuteNonQuery()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    return_value = rows
                    Return return_value
                Else
                    reader.Close()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Err"
                    ' -2 means the row to edit is missing; only UpdateNew creates rows.
                    ExportLogger.SyncError = CStr(-2)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    return_value = -2
                End If
            Catch ex As Exception
                connection_001.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExRORequisitionOrderItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            '-- Update logger
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            return_value = -4

        End If

        Return return_value
    End Function

    ''' <summary>
    ''' Soft-deletes this item by setting ROI_IsDeleted to true on its existing row, leaving every
    ''' other column as stored. Returns the updated row count, -3 if the stamp is not found, -4
    ''' without a connection string, and 0 after an exception.
    ''' </summary>
    Public Function UpdateDelete(SyncFileName As String) As Integer

        Dim return_value As Integer

        '-- 
        '-- Get data from database
        '-- 

        If _ConnectionString <> "" Then

            Dim connection_001 As New SqlClient.SqlConnection(_ConnectionString)

            Dim query As String = "SELECT * FROM ROItems WHERE ROI_ItemStamp=@ROI_ItemStamp"
            Dim command As New SqlCommand(query, connection_001)
            command.Parameters.AddWithValue("@ROI_ItemStamp", Me._ItemStamp)

            Try
                connection_001.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                If reader.Read() Then
                    reader.Close()

                    query = "UPDATE ROItems SET ROI_IsDeleted=@ROI_IsDeleted WHERE ROI_ItemStamp=@ROI_ItemStamp"
                    Dim command_3_2 As New SqlCommand(query, connection_001)
                    ' The field is set before the database call, so after a failed UPDATE the
                    ' object still reports IsDeleted as True.
                    _IsDeleted = True
                    command_3_2.Parameters.AddWithValue("@ROI_ItemStamp", Me._ItemStamp)
                    command_3_2.Parameters.AddWithValue("@ROI_IsDeleted", _IsDeleted)
                    Dim rows As Integer = command_3_2.ExecuteNonQuery()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    return_value = rows
                    Return return_value
                Else
                    reader.Close()
                    connection_001.Close()

                    '-- Update logger
                    ExportLogger.Synchronized = "Err"
                    ' -3 keeps the codes distinct: -1 is UpdateNew finding an existing row, while
                    ' -2 and -3 are UpdateEdit and UpdateDelete finding none.
                    ExportLogger.SyncError = CStr(-3)
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    return_value = -3
                End If

            Catch ex As Exception
                connection_001.Close()
                XtraMessageBox.Show(ex.Message.ToString, "_clsExRORequisitionOrderItem_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            '-- Update logger
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = CStr(-4)
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            return_value = -4

        End If

        Return return_value

    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose only sets this flag; every connection is opened and closed within a single method,
    ''' so none is held between calls.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
