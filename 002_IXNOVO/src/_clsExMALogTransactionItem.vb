''' <summary>
''' Holds one row of the MALogTransactions table in memory and writes it back to SQL Server,
''' recording each write's outcome through an attached export logger. A constructor either starts a
''' fresh record with a new GUID stamp and defaults taken from frmZALVINIA.ZALVINIA, or loads the
''' row whose MAT_ItemStamp matches a given stamp. The caller then sets properties and calls
''' UpdateNew to insert the record or UpdateEdit to overwrite an existing row. Each save method
''' looks the stamp up first and refuses if the row's presence is not what it expects. Both return
''' an Integer outcome code and, before returning, set Synchronized and SyncFileName on ExportLogger
''' and call its UpdateEditEntry(False).
''' </summary>
Public Class _clsExMALogTransactionItem
    Implements IDisposable

    ''' <summary>
    ''' Flag that only Dispose(Boolean) reads and sets; nothing else in the class checks it before
    ''' use.
    ''' </summary>
    Dim disposedValue As Boolean = False

    ''' <summary>
    ''' Stamp handed to clsExportLogger when a constructor builds ExportLogger.
    ''' </summary>
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Setting this after construction changes only the field, not the logger, which was already
    ''' built from the constructor's argument.
    ''' </summary>
    Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property


    ''' <summary>
    ''' The key both save methods match against MAT_ItemStamp.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' Changing it after construction makes UpdateNew insert under the new stamp and UpdateEdit
    ''' look for a row with that stamp instead of the loaded one.
    ''' </summary>
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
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

    ''' <summary>
    ''' Starts as Date.Now when the object is built, so a new record carries its creation time, not
    ''' the time UpdateNew runs, unless the caller sets it.
    ''' </summary>
    Private _DateTime As Date
    Property DateTime() As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            _DateTime = value
        End Set
    End Property

    Private _Operation As String
    Property Operation() As String
        Get
            Return _Operation
        End Get
        Set(ByVal value As String)
            _Operation = value
        End Set
    End Property

    Private _Quantity As Integer
    Property Quantity() As Integer
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Integer)
            _Quantity = value
        End Set
    End Property

    Private _Unit As String
    Property Unit() As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)
            _Unit = value
        End Set
    End Property

    Private _RequisitionOrder As String
    Property RequisitionOrder() As String
        Get
            Return _RequisitionOrder
        End Get
        Set(ByVal value As String)
            _RequisitionOrder = value
        End Set
    End Property

    Private _Invoice As String
    Property Invoice() As String
        Get
            Return _Invoice
        End Get
        Set(ByVal value As String)
            _Invoice = value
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

    ''' <summary>
    ''' Filled from frmZALVINIA.ZALVINIA.User.UserSignature when the record is new or the column is
    ''' NULL, so it names the user signed in when the object was built.
    ''' </summary>
    Private _LogUserName As String
    Property LogUserName() As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property

    Private _LogUserPosition As String
    Property LogUserPosition() As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property


    ''' <summary>
    ''' Both currency fields start as frmZALVINIA.ZALVINIA.DefaultCurrency and only differ once one
    ''' is set or loaded from the row.
    ''' </summary>
    Private _CurrencyDefault As String
    Property CurrencyDefault() As String
        Get
            Return _CurrencyDefault
        End Get
        Set(ByVal value As String)
            _CurrencyDefault = value
        End Set
    End Property

    Private _CurrencyDelivery As String
    Property CurrencyDelivery() As String
        Get
            Return _CurrencyDelivery
        End Get
        Set(ByVal value As String)
            _CurrencyDelivery = value
        End Set
    End Property

    ''' <summary>
    ''' Held as Single, so AddWithValue sends it to SQL Server as a Single-typed parameter.
    ''' </summary>
    Private _DeliveryUnitValue As Single
    Property DeliveryUnitValue() As Single
        Get
            Return _DeliveryUnitValue
        End Get
        Set(ByVal value As Single)
            _DeliveryUnitValue = value
        End Set
    End Property

    Private _OperationPlace As String
    Property OperationPlace() As String
        Get
            Return _OperationPlace
        End Get
        Set(ByVal value As String)
            _OperationPlace = value
        End Set
    End Property

    Private _DelivererName As String
    Property DelivererName() As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal value As String)
            _DelivererName = value
        End Set
    End Property

    Private _IsInventarisation As Boolean
    Property IsInventarisation() As Boolean
        Get
            Return _IsInventarisation
        End Get
        Set(ByVal value As Boolean)
            _IsInventarisation = value
        End Set
    End Property

    Private _ROIItemStamp As String
    Property ROIItemStamp() As String
        Get
            Return _ROIItemStamp
        End Get
        Set(ByVal value As String)
            _ROIItemStamp = value
        End Set
    End Property

    Private _IsTransfer As Boolean
    Property IsTransfer() As Boolean
        Get
            Return _IsTransfer
        End Get
        Set(ByVal value As Boolean)
            _IsTransfer = value
        End Set
    End Property

    Private _TransferItemStamp As String
    Property TransferItemStamp() As String
        Get
            Return _TransferItemStamp
        End Get
        Set(ByVal value As String)
            _TransferItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value here makes the loading constructor skip the database and both save methods
    ''' return -4. VB's = treats Nothing as equal to "", so Nothing behaves the same. Changing it
    ''' later does not change ExportLogger, which keeps the string it was built with.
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


    ''' <summary>
    ''' Created first in both constructors, so it exists even when the stamp or connection string is
    ''' empty. Every exit path of UpdateNew and UpdateEdit writes to it.
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Starts a new, unsaved record: a new GUID stamp, empty text, zero numbers, False flags,
    ''' Date.Now, and user and currency values read from frmZALVINIA.ZALVINIA at this moment. No
    ''' database call is made; UpdateNew is what writes the row.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)
        ' Built before the fields are assigned, so it receives the raw constructor arguments.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID string per object, so two new objects get distinct keys and their UpdateNew
        ' calls insert separate rows.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString

        _ComponentNumber = ""
        _ComponentTitle = ""
        _CodeNumber = ""
        _DateTime = Date.Now
        _Operation = ""
        _Quantity = 0
        _Unit = ""
        _RequisitionOrder = ""
        _Invoice = ""
        _Remarks = ""
        ' Read once here; a record built now and saved later still carries this user's signature
        ' and position.
        _LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        _LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        _CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
        _CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
        _DeliveryUnitValue = 0.0
        _OperationPlace = ""
        _DelivererName = ""
        _IsInventarisation = False
        _ROIItemStamp = ""
        _IsTransfer = False
        _TransferItemStamp = ""
    End Sub

    ''' <summary>
    ''' Loads an existing row by stamp, or falls back to a new record. With an empty ItemStamp it
    ''' behaves like the two-argument constructor. With a stamp and a connection string it reads the
    ''' row; if none matches, it keeps the given stamp and fills defaults, so a later UpdateNew
    ''' inserts under that stamp. With a stamp but an empty connection string, only the two stamps
    ''' and the connection string are set, and the other fields keep their type defaults (Nothing,
    ''' 0, False, the zero Date).
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' Nothing compares equal to "" here, so a Nothing stamp also takes the new-record branch
        ' below.
        If Not ItemStamp = "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString

            ' Reads the property just assigned above, which holds the same value as
            ' VesselConnectionString.
            If Not ConnectionString = "" Then
                Dim bsConnection As String = _ConnectionString
                'Open connection
                Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(bsConnection)
                Dim cmd As SqlClient.SqlCommand
                Dim cmdStr As String

                ' Parameterised lookup on the key; Read is called once, so only the first matching
                ' row is loaded.
                cmdStr = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
                cmd = New SqlClient.SqlCommand(cmdStr, cn)
                cmd.Parameters.AddWithValue("@MAT_ItemStamp", _ItemStamp)
                Try
                    cn.Open()
                    Dim dtr As SqlClient.SqlDataReader
                    dtr = cmd.ExecuteReader()

                    ' For each column, the DBNull check picks a fallback: "" for text, 0 or False
                    ' for numbers and flags, Date.Now for the date, and the current
                    ' frmZALVINIA.ZALVINIA values for user and currency. The Date, Integer, Single
                    ' and Boolean fields use direct conversions, and these cannot take
                    ' DBNull.Value.
                    If dtr.Read = True Then


                        If dtr.Item("MAT_ComponentNumber") Is DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = dtr.Item("MAT_ComponentNumber").ToString
                        End If

                        If dtr.Item("MAT_ComponentTitle") Is DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = dtr.Item("MAT_ComponentTitle").ToString
                        End If


                        If dtr.Item("MAT_CodeNumber") Is DBNull.Value Then
                            _CodeNumber = ""
                        Else
                            _CodeNumber = dtr.Item("MAT_CodeNumber").ToString
                        End If


                        ' A NULL date becomes the load time, so a later UpdateEdit would write
                        ' that time into the row.
                        If dtr.Item("MAT_DateTime") Is DBNull.Value Then
                            _DateTime = Date.Now
                        Else
                            ' Implicit conversion of the reader's Object. A value that cannot be
                            ' converted throws, and control goes to the Catch below.
                            _DateTime = dtr.Item("MAT_DateTime")
                        End If

                        If dtr.Item("MAT_Operation") Is DBNull.Value Then
                            _Operation = ""
                        Else
                            _Operation = dtr.Item("MAT_Operation").ToString
                        End If

                        If dtr.Item("MAT_Quantity") Is DBNull.Value Then
                            _Quantity = 0
                        Else
                            ' Implicit conversion to Integer of the reader's Object value.
                            _Quantity = dtr.Item("MAT_Quantity")
                        End If

                        If dtr.Item("MAT_Unit") Is DBNull.Value Then
                            _Unit = ""
                        Else
                            _Unit = dtr.Item("MAT_Unit").ToString
                        End If

                        If dtr.Item("MAT_RequisitionOrder") Is DBNull.Value Then
                            _RequisitionOrder = ""
                        Else
                            _RequisitionOrder = dtr.Item("MAT_RequisitionOrder").ToString
                        End If

                        If dtr.Item("MAT_Invoice") Is DBNull.Value Then
                            _Invoice = ""
                        Else
                            _Invoice = dtr.Item("MAT_Invoice").ToString
                        End If

                        If dtr.Item("MAT_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = dtr.Item("MAT_Remarks").ToString
                        End If


                        ' For example, a row with a NULL MAT_LogUserName loads with the signature
                        ' of whoever is signed in now, and UpdateEdit would then store that
                        ' signature in the row.
                        If dtr.Item("MAT_LogUserName") Is DBNull.Value Then
                            _LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                        Else
                            _LogUserName = dtr.Item("MAT_LogUserName").ToString
                        End If

                        If dtr.Item("MAT_LogUserPosition") Is DBNull.Value Then
                            _LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                        Else
                            _LogUserPosition = dtr.Item("MAT_LogUserPosition").ToString
                        End If


                        ' Same fallback as a new record, so a NULL currency reads as the
                        ' application's current default.
                        If dtr.Item("MAT_CurrencyDefault") Is DBNull.Value Then
                            _CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Else
                            _CurrencyDefault = dtr.Item("MAT_CurrencyDefault").ToString
                        End If

                        If dtr.Item("MAT_CurrencyDelivery") Is DBNull.Value Then
                            _CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Else
                            _CurrencyDelivery = dtr.Item("MAT_CurrencyDelivery").ToString
                        End If


                        If dtr.Item("MAT_DeliveryUnitValue") Is DBNull.Value Then
                            _DeliveryUnitValue = 0.0
                        Else
                            ' Converted to Single; a value with more precision than Single holds
                            ' is rounded to the nearest Single.
                            _DeliveryUnitValue = dtr.Item("MAT_DeliveryUnitValue")
                        End If

                        If dtr.Item("MAT_OperationPlace") Is DBNull.Value Then
                            _OperationPlace = ""
                        Else
                            _OperationPlace = dtr.Item("MAT_OperationPlace").ToString
                        End If


                        If dtr.Item("MAT_DelivererName") Is DBNull.Value Then
                            _DelivererName = ""
                        Else
                            _DelivererName = dtr.Item("MAT_DelivererName").ToString
                        End If

                        If dtr.Item("MAT_IsInventarisation") Is DBNull.Value Then
                            _IsInventarisation = False
                        Else
                            _IsInventarisation = dtr.Item("MAT_IsInventarisation")
                        End If

                        If dtr.Item("MAT_ROIItemStamp") Is DBNull.Value Then
                            _ROIItemStamp = ""
                        Else
                            _ROIItemStamp = dtr.Item("MAT_ROIItemStamp").ToString
                        End If

                        If dtr.Item("MAT_IsTransfer") Is DBNull.Value Then
                            _IsTransfer = False
                        Else
                            _IsTransfer = dtr.Item("MAT_IsTransfer")
                        End If

                        If dtr.Item("MAT_TransferItemStamp") Is DBNull.Value Then
                            _TransferItemStamp = ""
                        Else
                            _TransferItemStamp = dtr.Item("MAT_TransferItemStamp").ToString
                        End If

                    Else

                        ' Not-found branch: the given ItemStamp and ExportLoggerItemStamp set
                        ' above are kept, and everything else gets the same defaults a new record
                        ' gets.
                        _ConnectionString = VesselConnectionString
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _CodeNumber = ""
                        _DateTime = Date.Now
                        _Operation = ""
                        _Quantity = 0
                        _Unit = ""
                        _RequisitionOrder = ""
                        _Invoice = ""
                        _Remarks = ""
                        _LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                        _LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                        _CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
                        _CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
                        _DeliveryUnitValue = 0.0
                        _OperationPlace = ""
                        _DelivererName = ""
                        _IsInventarisation = False
                        _ROIItemStamp = ""
                        _IsTransfer = False
                        _TransferItemStamp = ""

                    End If

                    ' The reader is closed before the connection. On an exception the Catch below
                    ' runs instead, and it closes the connection.
                    dtr.Close()
                    cn.Close()

                Catch ex As Exception
                    cn.Close()
                    ' The error is shown to the user and not rethrown, so construction still
                    ' completes. The fields then hold whatever was loaded before the failure and
                    ' their type defaults for the rest.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogTransactionItem_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

        Else
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString

            _ComponentNumber = ""
            _ComponentTitle = ""
            _CodeNumber = ""
            _DateTime = Date.Now
            _Operation = ""
            _Quantity = 0
            _Unit = ""
            _RequisitionOrder = ""
            _Invoice = ""
            _Remarks = ""
            _LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
            _LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
            _CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
            _CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
            _DeliveryUnitValue = 0.0
            _OperationPlace = ""
            _DelivererName = ""
            _IsInventarisation = False
            _ROIItemStamp = ""
            _IsTransfer = False
            _TransferItemStamp = ""
        End If


    End Sub

    ''' <summary>
    ''' Inserts this record as a new row. Return codes: the ExecuteNonQuery row count (1 for this
    ''' single-row INSERT) with the log marked "Y"; -1 if a row with the stamp already exists; -4 if
    ''' ConnectionString is empty. SyncFileName is passed to ExportLogger.SyncFileName in every
    ''' case.
    ''' </summary>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        ' Nothing compares equal to "", so an unset connection string also goes to the -4 branch.
        If Not ConnectionString = "" Then
            Dim bsConnection As String = ConnectionString
            'Open connection
            Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(bsConnection)
            Dim cmd As SqlClient.SqlCommand
            Dim cmdStr As String

            ' Checking for the row first means a second call for the same stamp adds no duplicate
            ' row; it returns -1 instead.
            cmdStr = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
            cmd = New SqlClient.SqlCommand(cmdStr, cn)
            cmd.Parameters.AddWithValue("@MAT_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim dtr As SqlClient.SqlDataReader
                dtr = cmd.ExecuteReader()

                ' The reader must be closed before cmd2 runs on the same connection, because a
                ' SqlConnection without multiple active result sets allows only one open reader.
                If dtr.Read = False Then
                    'NEW
                    dtr.Close()
                    ' There is no column list, so the 22 values bind to the table's columns by
                    ' position. They must stay in this order, matching MALogTransactions column
                    ' for column, and a column added to the table needs a matching value here.
                    cmdStr = "INSERT INTO MALogTransactions VALUES (@MAT_ItemStamp, @MAT_ComponentNumber, @MAT_ComponentTitle, @MAT_CodeNumber, @MAT_DateTime, @MAT_Operation, @MAT_Quantity, @MAT_Unit, @MAT_RequisitionOrder, @MAT_Invoice, @MAT_Remarks, @MAT_LogUserName, @MAT_LogUserPosition, @MAT_CurrencyDefault, @MAT_CurrencyDelivery, @MAT_DeliveryUnitValue, @MAT_OperationPlace, @MAT_DelivererName, @MAT_IsInventarisation, @MAT_ROIItemStamp, @MAT_IsTransfer, @MAT_TransferItemStamp)"
                    Dim cmd2 As SqlClient.SqlCommand
                    cmd2 = New SqlClient.SqlCommand(cmdStr, cn)
                    cmd2.Parameters.AddWithValue("@MAT_ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@MAT_ComponentNumber", _ComponentNumber)
                    cmd2.Parameters.AddWithValue("@MAT_ComponentTitle", _ComponentTitle)
                    cmd2.Parameters.AddWithValue("@MAT_CodeNumber", _CodeNumber)

                    cmd2.Parameters.AddWithValue("@MAT_DateTime", _DateTime)
                    cmd2.Parameters.AddWithValue("@MAT_Operation", _Operation)
                    cmd2.Parameters.AddWithValue("@MAT_Quantity", _Quantity)
                    cmd2.Parameters.AddWithValue("@MAT_Unit", _Unit)
                    cmd2.Parameters.AddWithValue("@MAT_RequisitionOrder", _RequisitionOrder)
                    cmd2.Parameters.AddWithValue("@MAT_Invoice", _Invoice)
                    cmd2.Parameters.AddWithValue("@MAT_Remarks", _Remarks)

                    cmd2.Parameters.AddWithValue("@MAT_LogUserName", _LogUserName)
                    cmd2.Parameters.AddWithValue("@MAT_LogUserPosition", _LogUserPosition)

                    cmd2.Parameters.AddWithValue("@MAT_CurrencyDefault", _CurrencyDefault)
                    cmd2.Parameters.AddWithValue("@MAT_CurrencyDelivery", _CurrencyDelivery)
                    cmd2.Parameters.AddWithValue("@MAT_DeliveryUnitValue", _DeliveryUnitValue)
                    cmd2.Parameters.AddWithValue("@MAT_OperationPlace", _OperationPlace)
                    cmd2.Parameters.AddWithValue("@MAT_DelivererName", _DelivererName)
                    cmd2.Parameters.AddWithValue("@MAT_IsInventarisation", _IsInventarisation)
                    cmd2.Parameters.AddWithValue("@MAT_ROIItemStamp", _ROIItemStamp)
                    cmd2.Parameters.AddWithValue("@MAT_IsTransfer", _IsTransfer)
                    cmd2.Parameters.AddWithValue("@MAT_TransferItemStamp", _TransferItemStamp)


                    Dim numRows As Integer
                    ' The INSERT runs without a transaction around it, after the separate SELECT
                    ' on the same open connection.
                    numRows = cmd2.ExecuteNonQuery()
                    cn.Close()

                    ' Marks the log "Y" whatever number numRows holds, as long as ExecuteNonQuery
                    ' returned without throwing.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return numRows
                Else
                    ' The row already exists: nothing is written, the log gets "Err" with code -1,
                    ' and the caller gets the same -1.
                    dtr.Close()
                    cn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -1
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -1

                End If

            Catch ex As Exception
                ' If anything throws, the connection is closed, the message is shown, the export log
                ' is marked as an error, and the function ends without a Return, so the caller
                ' receives 0.
                cn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogTransactionItem_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The exception text goes into SyncError here, where the other failure paths store
                ' a numeric code.
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else

            ' No connection string: no database call is made, the log gets "Err" with code -4, and
            ' the caller gets -4.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If
    End Function
    ''' <summary>
    ''' Overwrites the row whose MAT_ItemStamp equals ItemStamp with every current field value.
    ''' Return codes: rows affected with the log marked "Y"; -2 if no row has the stamp; -4 if
    ''' ConnectionString is empty. An object from the two-argument constructor has a fresh GUID
    ''' stamp with no row yet, so it gets -2 until UpdateNew has inserted it.
    ''' </summary>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        If Not ConnectionString = "" Then
            Dim bsConnection As String = ConnectionString
            'Open connection
            Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(bsConnection)
            Dim cmd As SqlClient.SqlCommand
            Dim cmdStr As String

            ' Checking for the row first reports a missing row as -2, where an UPDATE on its own
            ' would simply affect 0 rows.
            cmdStr = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
            cmd = New SqlClient.SqlCommand(cmdStr, cn)
            cmd.Parameters.AddWithValue("@MAT_ItemStamp", _ItemStamp)
            Try
                cn.Open()
                Dim dtr As SqlClient.SqlDataReader
                dtr = cmd.ExecuteReader()

                If dtr.Read = True Then
                    'EXISTS...UPDATE
                    dtr.Close()

                    ' Every column is written, so any field the caller did not touch is written
                    ' back as it was loaded or defaulted. MAT_ItemStamp is set to the same value
                    ' the WHERE matches, so the key itself does not change. Parameters bind by
                    ' name here, so their order below does not matter, unlike the positional
                    ' INSERT in UpdateNew.
                    cmdStr = "UPDATE MALogTransactions SET MAT_ItemStamp=@MAT_ItemStamp, MAT_ComponentNumber=@MAT_ComponentNumber, MAT_ComponentTitle=@MAT_ComponentTitle, MAT_CodeNumber=@MAT_CodeNumber, MAT_DateTime=@MAT_DateTime, MAT_Operation=@MAT_Operation, MAT_Quantity=@MAT_Quantity, MAT_Unit=@MAT_Unit, MAT_RequisitionOrder=@MAT_RequisitionOrder, MAT_Invoice=@MAT_Invoice, MAT_Remarks=@MAT_Remarks, MAT_LogUserName=@MAT_LogUserName, MAT_LogUserPosition=@MAT_LogUserPosition, MAT_CurrencyDefault=@MAT_CurrencyDefault, MAT_CurrencyDelivery=@MAT_CurrencyDelivery, MAT_DeliveryUnitValue=@MAT_DeliveryUnitValue, MAT_OperationPlace=@MAT_OperationPlace, MAT_DelivererName=@MAT_DelivererName, MAT_IsInventarisation=@MAT_IsInventarisation, MAT_ROIItemStamp=@MAT_ROIItemStamp, MAT_IsTransfer=@MAT_IsTransfer, MAT_TransferItemStamp=@MAT_TransferItemStamp WHERE MAT_ItemStamp=@MAT_ItemStamp"
                    Dim cmd2 As SqlClient.SqlCommand
                    cmd2 = New SqlClient.SqlCommand(cmdStr, cn)
                    cmd2.Parameters.AddWithValue("@MAT_ItemStamp", _ItemStamp)
                    cmd2.Parameters.AddWithValue("@MAT_ComponentNumber", _ComponentNumber)
                    cmd2.Parameters.AddWithValue("@MAT_ComponentTitle", _ComponentTitle)
                    cmd2.Parameters.AddWithValue("@MAT_CodeNumber", _CodeNumber)
                    cmd2.Parameters.AddWithValue("@MAT_DateTime", _DateTime)
                    cmd2.Parameters.AddWithValue("@MAT_Operation", _Operation)
                    cmd2.Parameters.AddWithValue("@MAT_Quantity", _Quantity)
                    cmd2.Parameters.AddWithValue("@MAT_Unit", _Unit)
                    cmd2.Parameters.AddWithValue("@MAT_RequisitionOrder", _RequisitionOrder)
                    cmd2.Parameters.AddWithValue("@MAT_Invoice", _Invoice)
                    cmd2.Parameters.AddWithValue("@MAT_Remarks", _Remarks)
                    cmd2.Parameters.AddWithValue("@MAT_LogUserName", _LogUserName)
                    cmd2.Parameters.AddWithValue("@MAT_LogUserPosition", _LogUserPosition)
                    cmd2.Parameters.AddWithValue("@MAT_CurrencyDefault", _CurrencyDefault)
                    cmd2.Parameters.AddWithValue("@MAT_CurrencyDelivery", _CurrencyDelivery)
                    cmd2.Parameters.AddWithValue("@MAT_DeliveryUnitValue", _DeliveryUnitValue)
                    cmd2.Parameters.AddWithValue("@MAT_OperationPlace", _OperationPlace)
                    cmd2.Parameters.AddWithValue("@MAT_DelivererName", _DelivererName)
                    cmd2.Parameters.AddWithValue("@MAT_IsInventarisation", _IsInventarisation)
                    cmd2.Parameters.AddWithValue("@MAT_ROIItemStamp", _ROIItemStamp)
                    cmd2.Parameters.AddWithValue("@MAT_IsTransfer", _IsTransfer)
                    cmd2.Parameters.AddWithValue("@MAT_TransferItemStamp", _TransferItemStamp)

                    Dim numRows As Integer
                    ' The count of rows the WHERE matched; it exceeds 1 only if several rows share
                    ' the stamp, and all of them receive the same values.
                    numRows = cmd2.ExecuteNonQuery()
                    cn.Close()

                    ' As in UpdateNew, success is recorded as "Y" without checking the value of
                    ' numRows.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return numRows
                Else

                    ' No row has this stamp: nothing is written, the log gets "Err" with code -2,
                    ' and the caller gets -2.
                    dtr.Close()
                    cn.Close()

                    ExportLogger.Synchronized = "Err"
                    ExportLogger.SyncError = -2
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    Return -2

                End If

            Catch ex As Exception
                ' As in UpdateNew, an exception closes the connection, shows the message, marks
                ' the export log as an error and returns 0 to the caller.
                cn.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogTransactionItem_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = ex.Message
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
            End Try
        Else

            ' Same empty-connection handling and -4 code as UpdateNew.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            Return -4

        End If

    End Function
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are released here; the method only records that disposal ran, and further
        ' calls leave the state as it is.
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Runs after Dispose(True), the usual order in the disposable pattern.
        GC.SuppressFinalize(Me)
    End Sub
End Class
