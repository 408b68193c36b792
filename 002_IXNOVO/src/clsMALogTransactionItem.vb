' Holds one row of the MALogTransactions table in memory, keyed by a string item stamp, and moves
' it to and from SQL Server. An object is created in one of three ways: fresh, with a new GUID
' stamp, empty defaults and user and currency taken from the frmZALVINIA.ZALVINIA session; loaded
' by stamp; or looked up by component, requisition order, operation and date. UpdateNew inserts
' only when no row with the stamp exists, and UpdateEdit overwrites only when one does. Both then
' record an export entry through clsExportLogger, and UpdateEdit also writes one clsMALogItemItem
' entry for each tracked field that differs from a copy read back before the update. Every
' database method opens and closes its own connection from ConnectionString. Exceptions raised
' once a connection is in use are shown in a DevExpress message box and not rethrown.
Imports System.Data.SqlClient
''' <summary>
''' Implements IDisposable, but no connection or reader outlives a single method call, so disposal
''' has nothing to release.
''' </summary>
Public class clsMALogTransactionItem
    Implements IDisposable 
    ''' <summary>
    ''' Primary key of the row. Every SELECT and UPDATE here matches MAT_ItemStamp against this
    ''' value, and an INSERT stores it. New items get a GUID string from System.Guid.NewGuid.
    ''' </summary>
    Private _ItemStamp As String
    Private _ComponentNumber As String
    Private _ComponentTitle As String
    Private _CodeNumber As String
    Private _DateTime As Date
    Private _Operation As String
    Private _Quantity As Integer
    Private _Unit As String
    Private _RequisitionOrder As String
    Private _Invoice As String
    Private _Remarks As String
    Private _LogUserName As String
    Private _LogUserPosition As String
    Private _CurrencyDefault As String
    Private _CurrencyDelivery As String
    ''' <summary>
    ''' Kept as a Single, so a value read back through CSng keeps only about seven significant
    ''' digits.
    ''' </summary>
    Private _DeliveryUnitValue As Single
    Private _OperationPlace As String
    Private _DelivererName As String
    Private _IsInventarisation As Boolean
    ''' <summary>
    ''' Stored as text and read back as "" when the column is NULL, so an empty string is how "no
    ''' linked stamp" appears in memory.
    ''' </summary>
    Private _ROIItemStamp As String
    Private _IsTransfer As Boolean
    ''' <summary>
    ''' Like _ROIItemStamp, this is a plain string link with no lookup done in this class. It
    ''' becomes "" when the column is NULL or when a new item is created.
    ''' </summary>
    Private _TransferItemStamp As String


    ''' <summary>
    ''' Every load method checks this for "" before querying. With an empty value, loads leave the
    ''' fields untouched, and UpdateNew and UpdateEdit return -4 without touching the database.
    ''' </summary>
    Private _ConnectionString As String

    ''' <summary>
    ''' Setting the stamp only changes the key. It does not reload the fields, so a later UpdateEdit
    ''' writes the current fields to whatever row carries the new stamp. Use LoadByItemStamp to
    ''' switch rows and refresh the values together.
    ''' </summary>
    Public Property ItemStamp As String
       Get
            Return _ItemStamp
        End Get
       Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property ComponentNumber As String
        Get
            Return _ComponentNumber
        End Get
        Set(ByVal value As String)
            _ComponentNumber = value
        End Set
    End Property
    Public Property ComponentTitle As String
        Get
            Return _ComponentTitle
        End Get
        Set(ByVal value As String)
            _ComponentTitle = value
        End Set
    End Property
    Public Property CodeNumber As String
        Get
            Return _CodeNumber
        End Get
        Set(ByVal value As String)
            _CodeNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Compared with full precision, time of day included, both by the lookup constructor's WHERE
    ''' clause and by the change check in UpdateEdit.
    ''' </summary>
    Public Property DateTime As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            _DateTime = value
        End Set
    End Property
    Public Property Operation As String
        Get
            Return _Operation
        End Get
        Set(ByVal value As String)
            _Operation = value
        End Set
    End Property
    ''' <summary>
    ''' Loaded through CInt, which rounds half to even if the column holds a fractional number: 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public Property Quantity As Integer
        Get
            Return _Quantity
        End Get
        Set(ByVal value As Integer)
            _Quantity = value
        End Set
    End Property
    Public Property Unit As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)
            _Unit = value
        End Set
    End Property
    Public Property RequisitionOrder As String
        Get
            Return _RequisitionOrder
        End Get
        Set(ByVal value As String)
            _RequisitionOrder = value
        End Set
    End Property
    Public Property Invoice As String
        Get
            Return _Invoice
        End Get
        Set(ByVal value As String)
            _Invoice = value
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
    Public Property LogUserName As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property
    Public Property LogUserPosition As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property
    Public Property CurrencyDefault As String
        Get
            Return _CurrencyDefault
        End Get
        Set(ByVal value As String)
            _CurrencyDefault = value
        End Set
    End Property
    Public Property CurrencyDelivery As String
        Get
            Return _CurrencyDelivery
        End Get
        Set(ByVal value As String)
            _CurrencyDelivery = value
        End Set
    End Property
    Public Property DeliveryUnitValue As Single
        Get
            Return _DeliveryUnitValue
        End Get
        Set(ByVal value As Single)
            _DeliveryUnitValue = value
        End Set
    End Property
    Public Property OperationPlace As String
        Get
            Return _OperationPlace
        End Get
        Set(ByVal value As String)
            _OperationPlace = value
        End Set
    End Property
    Public Property DelivererName As String
        Get
            Return _DelivererName
        End Get
        Set(ByVal value As String)
            _DelivererName = value
        End Set
    End Property
    Public Property IsInventarisation As Boolean
        Get
            Return _IsInventarisation
        End Get
        Set(ByVal value As Boolean)
            _IsInventarisation = value
        End Set
    End Property
    Public Property ROIItemStamp As String
        Get
            Return _ROIItemStamp
        End Get
        Set(ByVal value As String)
            _ROIItemStamp = value
        End Set
    End Property
    Public Property IsTransfer As Boolean
        Get
            Return _IsTransfer
        End Get
        Set(ByVal value As Boolean)
            _IsTransfer = value
        End Set
    End Property
    Public Property TransferItemStamp As String
        Get
            Return _TransferItemStamp
        End Get
        Set(ByVal value As String)
            _TransferItemStamp = value
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateNew and UpdateEdit pass this same string to clsExportLogger and clsMALogItemItem.
    ''' UpdateEdit also uses it to build its pre-update copy, so changing it moves all of that to
    ''' the other database.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return (_ConnectionString)
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property


    ''' <summary>
    ''' Builds a new, unsaved item with a fresh GUID stamp. User name, position and both currencies
    ''' come from the session in frmZALVINIA.ZALVINIA, so that object must be set up before any item is
    ''' created this way.
    ''' </summary>
    Sub New(ByVal VesselConnectionString As String)
        ' NewGuid.ToString gives the 36-character hyphenated form. That string becomes the key
        ' under which UpdateNew will later insert the row.
        Me._ItemStamp = System.Guid.NewGuid.ToString
        Me._ConnectionString = VesselConnectionString
        Me._ComponentNumber = ""
        Me._ComponentTitle = ""
        Me._CodeNumber = ""
        ' Date.Now is local time including the time of day. That matters if this value is later
        ' matched exactly by the lookup constructor.
        Me._DateTime = Date.Now
        Me._Operation = ""
        Me._Quantity = 0
        Me._Unit = ""
        Me._RequisitionOrder = ""
        Me._Invoice = ""
        Me._Remarks = ""
        ' These four session values are read at construction. An item built before the user or
        ' currency changes keeps the old values until they are reassigned.
        Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
        ' The delivery currency starts out the same as the default currency. It only diverges if
        ' the caller sets CurrencyDelivery.
        Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
        Me._DeliveryUnitValue = 0
        Me._OperationPlace = ""
        Me._DelivererName = ""
        Me._IsInventarisation = False
        Me._ROIItemStamp = ""
        Me._IsTransfer = False
        Me._TransferItemStamp = ""
    End Sub
    ''' <summary>
    ''' Loads by stamp. With an empty stamp it behaves like the single-argument constructor and gets
    ''' a fresh GUID. With a stamp but an empty connection string, only the stamp and connection are
    ''' assigned, and the other fields keep their type defaults: Nothing for strings, 0, False and
    ''' Date.MinValue.
    ''' </summary>
    Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If Not ItemStamp = "" Then
            Me._ItemStamp = ItemStamp
            Me._ConnectionString = VesselConnectionString
            ' Reads the ConnectionString property, which returns the field assigned just above.
            If Not ConnectionString = "" Then
                Dim SQLcnStr As String = _ConnectionString
                Dim SQLcn As New SqlConnection(SQLcnStr)
                ' SELECT * is safe here because every column is read by name through the reader's
                ' indexer, so the table's column order does not matter for loading.
                Dim SQLstr As String = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
                Dim SQLcmd As New SqlCommand(SQLstr, SQLcn)
                ' The stamp is sent as a parameter, not concatenated into the SQL text, so quotes
                ' inside it cannot alter the statement.
                SQLcmd.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
                Try
                    SQLcn.Open()
                    Dim mySQLReader As SqlDataReader = SQLcmd.ExecuteReader()
                    ' Only the first row returned is used. Any further rows with the same stamp
                    ' are ignored.
                    If mySQLReader.Read Then
                        ' Each column is tested against DBNull before conversion because CInt,
                        ' CDate, CSng and CBool would throw on DBNull. Null text becomes "", null
                        ' numbers 0 and null flags False.
                        If mySQLReader("MAT_ComponentNumber") Is DBNull.Value Then Me._ComponentNumber = "" Else Me._ComponentNumber = mySQLReader("MAT_ComponentNumber").ToString
                        If mySQLReader("MAT_ComponentTitle") Is DBNull.Value Then Me._ComponentTitle = "" Else Me._ComponentTitle = mySQLReader("MAT_ComponentTitle").ToString
                        If mySQLReader("MAT_CodeNumber") Is DBNull.Value Then Me._CodeNumber = "" Else Me._CodeNumber = mySQLReader("MAT_CodeNumber").ToString
                        ' A NULL transaction time is replaced with the current time, not
                        ' Date.MinValue. If such an item is saved, it receives the load time as
                        ' its date.
                        If mySQLReader("MAT_DateTime") Is DBNull.Value Then Me._DateTime = Date.Now Else Me._DateTime = CDate(mySQLReader("MAT_DateTime"))
                        If mySQLReader("MAT_Operation") Is DBNull.Value Then Me._Operation = "" Else Me._Operation = mySQLReader("MAT_Operation").ToString
                        If mySQLReader("MAT_Quantity") Is DBNull.Value Then Me._Quantity = 0 Else Me._Quantity = CInt(mySQLReader("MAT_Quantity"))
                        If mySQLReader("MAT_Unit") Is DBNull.Value Then Me._Unit = "" Else Me._Unit = mySQLReader("MAT_Unit").ToString
                        If mySQLReader("MAT_RequisitionOrder") Is DBNull.Value Then Me._RequisitionOrder = "" Else Me._RequisitionOrder = mySQLReader("MAT_RequisitionOrder").ToString
                        If mySQLReader("MAT_Invoice") Is DBNull.Value Then Me._Invoice = "" Else Me._Invoice = mySQLReader("MAT_Invoice").ToString
                        If mySQLReader("MAT_Remarks") Is DBNull.Value Then Me._Remarks = "" Else Me._Remarks = mySQLReader("MAT_Remarks").ToString
                        ' A NULL user name, position or currency is filled from the current
                        ' session in frmZALVINIA.ZALVINIA rather than left empty.
                        If mySQLReader("MAT_LogUserName") Is DBNull.Value Then Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature Else Me._LogUserName = mySQLReader("MAT_LogUserName").ToString
                        If mySQLReader("MAT_LogUserPosition") Is DBNull.Value Then Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position Else Me._LogUserPosition = mySQLReader("MAT_LogUserPosition").ToString
                        If mySQLReader("MAT_CurrencyDefault") Is DBNull.Value Then Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDefault = mySQLReader("MAT_CurrencyDefault").ToString
                        If mySQLReader("MAT_CurrencyDelivery") Is DBNull.Value Then Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDelivery = mySQLReader("MAT_CurrencyDelivery").ToString
                        ' CSng narrows whatever numeric type the column returns. For example,
                        ' 1234.56789 is held as roughly 1234.568.
                        If mySQLReader("MAT_DeliveryUnitValue") Is DBNull.Value Then Me._DeliveryUnitValue = 0 Else Me._DeliveryUnitValue = CSng(mySQLReader("MAT_DeliveryUnitValue"))
                        If mySQLReader("MAT_OperationPlace") Is DBNull.Value Then Me._OperationPlace = "" Else Me._OperationPlace = mySQLReader("MAT_OperationPlace").ToString
                        If mySQLReader("MAT_DelivererName") Is DBNull.Value Then Me._DelivererName = "" Else Me._DelivererName = mySQLReader("MAT_DelivererName").ToString
                        If mySQLReader("MAT_IsInventarisation") Is DBNull.Value Then Me._IsInventarisation = False Else Me._IsInventarisation = CBool(mySQLReader("MAT_IsInventarisation"))
                        If mySQLReader("MAT_ROIItemStamp") Is DBNull.Value Then Me._ROIItemStamp = "" Else Me._ROIItemStamp = mySQLReader("MAT_ROIItemStamp").ToString
                        If mySQLReader("MAT_IsTransfer") Is DBNull.Value Then Me._IsTransfer = False Else Me._IsTransfer = CBool(mySQLReader("MAT_IsTransfer"))
                        If mySQLReader("MAT_TransferItemStamp") Is DBNull.Value Then Me._TransferItemStamp = "" Else Me._TransferItemStamp = mySQLReader("MAT_TransferItemStamp").ToString
                    Else
                        Me._ConnectionString = VesselConnectionString
                        Me._ComponentNumber = ""
                        Me._ComponentTitle = ""
                        Me._CodeNumber = ""
                        Me._DateTime = Date.Now
                        Me._Operation = ""
                        Me._Quantity = 0
                        Me._Unit = ""
                        Me._RequisitionOrder = ""
                        Me._Invoice = ""
                        Me._Remarks = ""
                        Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                        Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._DeliveryUnitValue = 0
                        Me._OperationPlace = ""
                        Me._DelivererName = ""
                        Me._IsInventarisation = False
                        Me._ROIItemStamp = ""
                        Me._IsTransfer = False
                        Me._TransferItemStamp = ""
                    End If
                    ' The reader is closed before the connection. The Finally block closes the
                    ' connection again, and a second Close on an already closed SqlConnection does
                    ' nothing.
                    mySQLReader.Close()
                    SQLcn.Close()
                Catch Ex As Exception
                    ' After an error, the object keeps whatever fields were assigned before the
                    ' failure. Fields not yet reached stay at their type defaults, and the caller
                    ' gets no signal beyond the message box.
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLcn.Close()
                End Try
            End If
        Else
            ' An empty stamp means "new item", so a GUID is generated and the same defaults as the
            ' single-argument constructor are applied.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._ConnectionString = VesselConnectionString
            Me._ComponentNumber = ""
            Me._ComponentTitle = ""
            Me._CodeNumber = ""
            Me._DateTime = Date.Now
            Me._Operation = ""
            Me._Quantity = 0
            Me._Unit = ""
            Me._RequisitionOrder = ""
            Me._Invoice = ""
            Me._Remarks = ""
            Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
            Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
            Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._DeliveryUnitValue = 0
            Me._OperationPlace = ""
            Me._DelivererName = ""
            Me._IsInventarisation = False
            Me._ROIItemStamp = ""
            Me._IsTransfer = False
            Me._TransferItemStamp = ""
        End If
    End Sub
    ''' <summary>
    ''' Finds an existing transaction by its business data instead of its stamp. All four strings
    ''' must be non-empty, but the date is not checked. If any string is empty, a fresh item is
    ''' built and the arguments are discarded.
    ''' </summary>
    Sub New(ByVal relRequisitionOrderNumber As String, ByVal relDateReceiving As Date, ByVal relComponentNumber As String, ByVal relComponentTitle As String, ByVal relOperationType As String, ByVal VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If Not relRequisitionOrderNumber = "" And Not relComponentNumber = "" And Not relComponentTitle = "" And Not relOperationType = "" Then
            Me._ConnectionString = VesselConnectionString
            If Not ConnectionString = "" Then
                Dim SQLcnStr As String = _ConnectionString
                Dim SQLcn As New SqlConnection(SQLcnStr)
                ' All five conditions must match exactly. The date is compared with its time part,
                ' so a value carrying 00:00 finds only rows stored at midnight.
                Dim SQLstr As String = "SELECT * FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_ComponentTitle=@MAT_ComponentTitle AND MAT_RequisitionOrder=@MAT_RequisitionOrder AND MAT_Operation=@MAT_Operation AND MAT_DateTime=@MAT_DateTime"
                Dim SQLcmd As New SqlCommand(SQLstr, SQLcn)
                SQLcmd.Parameters.AddWithValue("@MAT_ComponentNumber", relComponentNumber)
                SQLcmd.Parameters.AddWithValue("@MAT_ComponentTitle", relComponentTitle)
                SQLcmd.Parameters.AddWithValue("@MAT_RequisitionOrder", relRequisitionOrderNumber)
                ' The parameters are added in a different order than they appear in the SQL text.
                ' SqlClient binds them by name, so the order of these calls is irrelevant.
                SQLcmd.Parameters.AddWithValue("@MAT_DateTime", relDateReceiving)
                SQLcmd.Parameters.AddWithValue("@MAT_Operation", relOperationType)
                Try
                    SQLcn.Open()
                    Dim mySQLReader As SqlDataReader = SQLcmd.ExecuteReader()
                    If mySQLReader.Read Then
                        ' The stamp comes from the matched row, so a later UpdateEdit targets that
                        ' row. The five lookup fields are then copied from the arguments rather
                        ' than from the reader.
                        If mySQLReader("MAT_ItemStamp") Is DBNull.Value Then Me._ItemStamp = "" Else Me._ItemStamp = mySQLReader("MAT_ItemStamp").ToString
                        Me._ComponentNumber = relComponentNumber
                        Me._ComponentTitle = relComponentTitle
                        Me._RequisitionOrder = relRequisitionOrderNumber
                        Me._DateTime = relDateReceiving
                        Me._Operation = relOperationType
                        ' The remaining columns use the same null mapping as the stamp
                        ' constructor, including the session fallbacks for user name, position and
                        ' both currencies.
                        If mySQLReader("MAT_CodeNumber") Is DBNull.Value Then Me._CodeNumber = "" Else Me._CodeNumber = mySQLReader("MAT_CodeNumber").ToString
                        If mySQLReader("MAT_Quantity") Is DBNull.Value Then Me._Quantity = 0 Else Me._Quantity = CInt(mySQLReader("MAT_Quantity"))
                        If mySQLReader("MAT_Unit") Is DBNull.Value Then Me._Unit = "" Else Me._Unit = mySQLReader("MAT_Unit").ToString
                        If mySQLReader("MAT_Invoice") Is DBNull.Value Then Me._Invoice = "" Else Me._Invoice = mySQLReader("MAT_Invoice").ToString
                        If mySQLReader("MAT_Remarks") Is DBNull.Value Then Me._Remarks = "" Else Me._Remarks = mySQLReader("MAT_Remarks").ToString
                        If mySQLReader("MAT_LogUserName") Is DBNull.Value Then Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature Else Me._LogUserName = mySQLReader("MAT_LogUserName").ToString
                        If mySQLReader("MAT_LogUserPosition") Is DBNull.Value Then Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position Else Me._LogUserPosition = mySQLReader("MAT_LogUserPosition").ToString
                        If mySQLReader("MAT_CurrencyDefault") Is DBNull.Value Then Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDefault = mySQLReader("MAT_CurrencyDefault").ToString
                        If mySQLReader("MAT_CurrencyDelivery") Is DBNull.Value Then Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDelivery = mySQLReader("MAT_CurrencyDelivery").ToString
                        If mySQLReader("MAT_DeliveryUnitValue") Is DBNull.Value Then Me._DeliveryUnitValue = 0 Else Me._DeliveryUnitValue = CSng(mySQLReader("MAT_DeliveryUnitValue"))
                        If mySQLReader("MAT_OperationPlace") Is DBNull.Value Then Me._OperationPlace = "" Else Me._OperationPlace = mySQLReader("MAT_OperationPlace").ToString
                        If mySQLReader("MAT_DelivererName") Is DBNull.Value Then Me._DelivererName = "" Else Me._DelivererName = mySQLReader("MAT_DelivererName").ToString
                        If mySQLReader("MAT_IsInventarisation") Is DBNull.Value Then Me._IsInventarisation = False Else Me._IsInventarisation = CBool(mySQLReader("MAT_IsInventarisation"))
                        If mySQLReader("MAT_ROIItemStamp") Is DBNull.Value Then Me._ROIItemStamp = "" Else Me._ROIItemStamp = mySQLReader("MAT_ROIItemStamp").ToString
                        If mySQLReader("MAT_IsTransfer") Is DBNull.Value Then Me._IsTransfer = False Else Me._IsTransfer = CBool(mySQLReader("MAT_IsTransfer"))
                        If mySQLReader("MAT_TransferItemStamp") Is DBNull.Value Then Me._TransferItemStamp = "" Else Me._TransferItemStamp = mySQLReader("MAT_TransferItemStamp").ToString
                    Else
                        Me._ConnectionString = VesselConnectionString
                        Me._ComponentNumber = ""
                        Me._ComponentTitle = ""
                        Me._CodeNumber = ""
                        Me._DateTime = Date.Now
                        Me._Operation = ""
                        Me._Quantity = 0
                        Me._Unit = ""
                        Me._RequisitionOrder = ""
                        Me._Invoice = ""
                        Me._Remarks = ""
                        Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                        Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._DeliveryUnitValue = 0
                        Me._OperationPlace = ""
                        Me._DelivererName = ""
                        Me._IsInventarisation = False
                        Me._ROIItemStamp = ""
                        Me._IsTransfer = False
                        Me._TransferItemStamp = ""
                    End If
                    mySQLReader.Close()
                    SQLcn.Close()
                Catch Ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLcn.Close()
                End Try
            End If
        Else
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._ConnectionString = VesselConnectionString
            Me._ComponentNumber = ""
            Me._ComponentTitle = ""
            Me._CodeNumber = ""
            Me._DateTime = Date.Now
            Me._Operation = ""
            Me._Quantity = 0
            Me._Unit = ""
            Me._RequisitionOrder = ""
            Me._Invoice = ""
            Me._Remarks = ""
            Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
            Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
            Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._DeliveryUnitValue = 0
            Me._OperationPlace = ""
            Me._DelivererName = ""
            Me._IsInventarisation = False
            Me._ROIItemStamp = ""
            Me._IsTransfer = False
            Me._TransferItemStamp = ""
        End If
    End Sub

    ''' <summary>
    ''' Reloads this existing object in place from another stamp, keeping its current connection
    ''' string. With an empty connection string the stamp is replaced but every other field keeps
    ''' its previous value, so the object then mixes one row's key with another row's data.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)
        If Not ItemStamp = "" Then
            Me._ItemStamp = ItemStamp
            If Not _ConnectionString = "" Then
                Dim SQLcnStr As String = _ConnectionString
                Dim SQLcn As New SqlConnection(SQLcnStr)
                Dim SQLstr As String = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
                Dim SQLcmd As New SqlCommand(SQLstr, SQLcn)
                ' The query and the column mapping below mirror the stamp constructor. A schema
                ' change must be applied to both places, and to the lookup constructor, to keep
                ' the three load paths consistent.
                SQLcmd.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
                Try
                    SQLcn.Open()
                    Dim mySQLReader As SqlDataReader = SQLcmd.ExecuteReader()
                    If mySQLReader.Read Then
                        If mySQLReader("MAT_ComponentNumber") Is DBNull.Value Then Me._ComponentNumber = "" Else Me._ComponentNumber = mySQLReader("MAT_ComponentNumber").ToString
                        If mySQLReader("MAT_ComponentTitle") Is DBNull.Value Then Me._ComponentTitle = "" Else Me._ComponentTitle = mySQLReader("MAT_ComponentTitle").ToString
                        If mySQLReader("MAT_CodeNumber") Is DBNull.Value Then Me._CodeNumber = "" Else Me._CodeNumber = mySQLReader("MAT_CodeNumber").ToString
                        If mySQLReader("MAT_DateTime") Is DBNull.Value Then Me._DateTime = Date.Now Else Me._DateTime = CDate(mySQLReader("MAT_DateTime"))
                        If mySQLReader("MAT_Operation") Is DBNull.Value Then Me._Operation = "" Else Me._Operation = mySQLReader("MAT_Operation").ToString
                        If mySQLReader("MAT_Quantity") Is DBNull.Value Then Me._Quantity = 0 Else Me._Quantity = CInt(mySQLReader("MAT_Quantity"))
                        If mySQLReader("MAT_Unit") Is DBNull.Value Then Me._Unit = "" Else Me._Unit = mySQLReader("MAT_Unit").ToString
                        If mySQLReader("MAT_RequisitionOrder") Is DBNull.Value Then Me._RequisitionOrder = "" Else Me._RequisitionOrder = mySQLReader("MAT_RequisitionOrder").ToString
                        If mySQLReader("MAT_Invoice") Is DBNull.Value Then Me._Invoice = "" Else Me._Invoice = mySQLReader("MAT_Invoice").ToString
                        If mySQLReader("MAT_Remarks") Is DBNull.Value Then Me._Remarks = "" Else Me._Remarks = mySQLReader("MAT_Remarks").ToString
                        If mySQLReader("MAT_LogUserName") Is DBNull.Value Then Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature Else Me._LogUserName = mySQLReader("MAT_LogUserName").ToString
                        If mySQLReader("MAT_LogUserPosition") Is DBNull.Value Then Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position Else Me._LogUserPosition = mySQLReader("MAT_LogUserPosition").ToString
                        If mySQLReader("MAT_CurrencyDefault") Is DBNull.Value Then Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDefault = mySQLReader("MAT_CurrencyDefault").ToString
                        If mySQLReader("MAT_CurrencyDelivery") Is DBNull.Value Then Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency Else Me._CurrencyDelivery = mySQLReader("MAT_CurrencyDelivery").ToString
                        If mySQLReader("MAT_DeliveryUnitValue") Is DBNull.Value Then Me._DeliveryUnitValue = 0 Else Me._DeliveryUnitValue = CSng(mySQLReader("MAT_DeliveryUnitValue"))
                        If mySQLReader("MAT_OperationPlace") Is DBNull.Value Then Me._OperationPlace = "" Else Me._OperationPlace = mySQLReader("MAT_OperationPlace").ToString
                        If mySQLReader("MAT_DelivererName") Is DBNull.Value Then Me._DelivererName = "" Else Me._DelivererName = mySQLReader("MAT_DelivererName").ToString
                        If mySQLReader("MAT_IsInventarisation") Is DBNull.Value Then Me._IsInventarisation = False Else Me._IsInventarisation = CBool(mySQLReader("MAT_IsInventarisation"))
                        If mySQLReader("MAT_ROIItemStamp") Is DBNull.Value Then Me._ROIItemStamp = "" Else Me._ROIItemStamp = mySQLReader("MAT_ROIItemStamp").ToString
                        If mySQLReader("MAT_IsTransfer") Is DBNull.Value Then Me._IsTransfer = False Else Me._IsTransfer = CBool(mySQLReader("MAT_IsTransfer"))
                        If mySQLReader("MAT_TransferItemStamp") Is DBNull.Value Then Me._TransferItemStamp = "" Else Me._TransferItemStamp = mySQLReader("MAT_TransferItemStamp").ToString
                    Else
                        Me._ComponentNumber = ""
                        Me._ComponentTitle = ""
                        Me._CodeNumber = ""
                        Me._DateTime = Date.Now
                        Me._Operation = ""
                        Me._Quantity = 0
                        Me._Unit = ""
                        Me._RequisitionOrder = ""
                        Me._Invoice = ""
                        Me._Remarks = ""
                        Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
                        Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
                        Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
                        Me._DeliveryUnitValue = 0
                        Me._OperationPlace = ""
                        Me._DelivererName = ""
                        Me._IsInventarisation = False
                        Me._ROIItemStamp = ""
                        Me._IsTransfer = False
                        Me._TransferItemStamp = ""
                   End If
                    mySQLReader.Close()
                    SQLcn.Close()
                Catch Ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    SQLcn.Close()
                End Try
            End If
        Else
            ' An empty stamp turns the object into a brand-new item. A fresh GUID replaces the old
            ' key, so a following UpdateNew inserts a separate row instead of touching the one
            ' previously loaded.
            Me._ItemStamp = System.Guid.NewGuid.ToString
            Me._ComponentNumber = ""
            Me._ComponentTitle = ""
            Me._CodeNumber = ""
            Me._DateTime = Date.Now
            Me._Operation = ""
            Me._Quantity = 0
            Me._Unit = ""
            Me._RequisitionOrder = ""
            Me._Invoice = ""
            Me._Remarks = ""
            Me._LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
            Me._LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
            Me._CurrencyDefault = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._CurrencyDelivery = frmZALVINIA.ZALVINIA.DefaultCurrency
            Me._DeliveryUnitValue = 0
            Me._OperationPlace = ""
            Me._DelivererName = ""
            Me._IsInventarisation = False
            Me._ROIItemStamp = ""
            Me._IsTransfer = False
            Me._TransferItemStamp = ""
        End If
    End Sub
    ''' <summary>
    ''' Inserts this item if its stamp is not yet in the table. It returns the row count from the
    ''' INSERT (1 on success), -1 if the stamp already exists, and -4 if there is no connection
    ''' string. If an exception is caught, execution reaches End Function without a Return, so the
    ''' result is 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then
            Dim SQLcnStr As String = ConnectionString
            Dim SQLcn As New SqlConnection(SQLcnStr)
            Dim SQLstr As String = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
            Dim SQLcmd As New SqlCommand(SQLstr, SQLcn)
            SQLcmd.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
            Try
                SQLcn.Open()
                Dim mySQLReader As SqlDataReader = SQLcmd.ExecuteReader()
                ' The existence check and the insert run as two separate statements on one
                ' connection, with no transaction or lock between them.
                If Not mySQLReader.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection. An open SqlDataReader blocks further commands unless multiple
                    ' active result sets are enabled.
                    mySQLReader.Close()
                    ' The INSERT has no column list, so its 22 values must match the table's
                    ' physical column order one to one. Adding, removing or reordering a table
                    ' column breaks this statement even though loading by name keeps working.
                    SQLstr = "INSERT INTO MALogTransactions " _
                            & "VALUES (@MAT_ItemStamp, @MAT_ComponentNumber, @MAT_ComponentTitle, @MAT_CodeNumber, @MAT_DateTime, @MAT_Operation, @MAT_Quantity, @MAT_Unit, @MAT_RequisitionOrder, @MAT_Invoice, @MAT_Remarks, @MAT_LogUserName, @MAT_LogUserPosition, @MAT_CurrencyDefault, @MAT_CurrencyDelivery, @MAT_DeliveryUnitValue, @MAT_OperationPlace, @MAT_DelivererName, @MAT_IsInventarisation, @MAT_ROIItemStamp, @MAT_IsTransfer, @MAT_TransferItemStamp)"
                    Dim SQLcmdNew As New SqlCommand(SQLstr, SQLcn)
                    ' AddWithValue infers the SQL type from each .NET value: String as nvarchar,
                    ' Integer as int, Single as real, Boolean as bit and Date as datetime. Empty
                    ' text is stored as "", not NULL.
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ComponentNumber", Me._ComponentNumber)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ComponentTitle", Me._ComponentTitle)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CodeNumber", Me._CodeNumber)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DateTime", Me._DateTime)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Operation", Me._Operation)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Quantity", Me._Quantity)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Unit", Me._Unit)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_RequisitionOrder", Me._RequisitionOrder)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Invoice", Me._Invoice)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Remarks", Me._Remarks)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_LogUserName", Me._LogUserName)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_LogUserPosition", Me._LogUserPosition)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CurrencyDefault", Me._CurrencyDefault)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CurrencyDelivery", Me._CurrencyDelivery)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DeliveryUnitValue", Me._DeliveryUnitValue)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_OperationPlace", Me._OperationPlace)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DelivererName", Me._DelivererName)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_IsInventarisation", Me._IsInventarisation)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ROIItemStamp", Me._ROIItemStamp)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_IsTransfer", Me._IsTransfer)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_TransferItemStamp", Me._TransferItemStamp)
                    ' For a single-row INSERT this is normally 1, and it is passed straight back
                    ' to the caller.
                    Dim rowsaffected As Integer = SQLcmdNew.ExecuteNonQuery()
                    ' The connection is closed before the export logger is built; the logger
                    ' receives only the connection string.
                    SQLcn.Close()
                    ' "N" marks an insert here, where UpdateEdit passes "E". IsFromExport and
                    ' SyncFileName are used only by this logger call, not by the insert itself.
                    Dim myExportLogger As New clsExportLogger("_clsExMALogTransactionItem", Me._ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportLogger.UpdateNewEntry(IsFromExport)
                    Return rowsaffected
                Else
                    ' A row with this stamp already exists, so nothing is written and no export
                    ' entry is made.
                    SQLcn.Close()
                    Return -1 'item already exists
                End If
            Catch Ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLcn.Close()
            End Try
        Else
            ' Callers can distinguish this -4 from -1 to tell a missing connection string apart
            ' from an already existing item.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites the stored row with this object's fields. It returns the UPDATE's row count, -2
    ''' if no row has this stamp, -4 if there is no connection string, and 0 if an exception is
    ''' caught, because the function then ends without a Return.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If Not ConnectionString = "" Then
            'read old entry (for log item)
            Dim myOldTransaction As New clsMALogTransactionItem(_ItemStamp, ConnectionString, False)
            ' The pre-update copy above is loaded over its own connection before this one opens,
            ' so it holds the stored values. If the row is missing, the method returns -2 before
            ' that copy is used.
            Dim SQLcnStr As String = ConnectionString
            Dim SQLcn As New SqlConnection(SQLcnStr)
            Dim SQLstr As String = "SELECT * FROM MALogTransactions WHERE MAT_ItemStamp=@MAT_ItemStamp"
            Dim SQLcmd As New SqlCommand(SQLstr, SQLcn)
            SQLcmd.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
            Try
                SQLcn.Open()
                Dim mySQLReader As SqlDataReader = SQLcmd.ExecuteReader()
                If mySQLReader.Read Then
                    ' The reader is closed here so the UPDATE can run on the same open connection.
                    mySQLReader.Close()
                    ' MAT_ItemStamp is set to the same value it is matched on, so the key never
                    ' changes. All 22 columns are written, so any field left at a default in
                    ' memory overwrites the stored value.
                    SQLstr = "UPDATE MALogTransactions SET " _
                    & "MAT_ItemStamp=@MAT_ItemStamp, " _
                    & "MAT_ComponentNumber=@MAT_ComponentNumber, " _
                    & "MAT_ComponentTitle=@MAT_ComponentTitle, " _
                    & "MAT_CodeNumber=@MAT_CodeNumber, " _
                    & "MAT_DateTime=@MAT_DateTime, " _
                    & "MAT_Operation=@MAT_Operation, " _
                    & "MAT_Quantity=@MAT_Quantity, " _
                    & "MAT_Unit=@MAT_Unit, " _
                    & "MAT_RequisitionOrder=@MAT_RequisitionOrder, " _
                    & "MAT_Invoice=@MAT_Invoice, " _
                    & "MAT_Remarks=@MAT_Remarks, " _
                    & "MAT_LogUserName=@MAT_LogUserName, " _
                    & "MAT_LogUserPosition=@MAT_LogUserPosition, " _
                    & "MAT_CurrencyDefault=@MAT_CurrencyDefault, " _
                    & "MAT_CurrencyDelivery=@MAT_CurrencyDelivery, " _
                    & "MAT_DeliveryUnitValue=@MAT_DeliveryUnitValue, " _
                    & "MAT_OperationPlace=@MAT_OperationPlace, " _
                    & "MAT_DelivererName=@MAT_DelivererName, " _
                    & "MAT_IsInventarisation=@MAT_IsInventarisation, " _
                    & "MAT_ROIItemStamp=@MAT_ROIItemStamp, " _
                    & "MAT_IsTransfer=@MAT_IsTransfer, " _
                    & "MAT_TransferItemStamp=@MAT_TransferItemStamp " _
                    & "WHERE MAT_ItemStamp=@MAT_ItemStamp"
                    Dim SQLcmdNew As New SqlCommand(SQLstr, SQLcn)
                    ' The single @MAT_ItemStamp parameter serves both the SET list and the WHERE
                    ' clause.
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ItemStamp", Me._ItemStamp)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ComponentNumber", Me._ComponentNumber)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ComponentTitle", Me._ComponentTitle)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CodeNumber", Me._CodeNumber)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DateTime", Me._DateTime)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Operation", Me._Operation)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Quantity", Me._Quantity)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Unit", Me._Unit)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_RequisitionOrder", Me._RequisitionOrder)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Invoice", Me._Invoice)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_Remarks", Me._Remarks)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_LogUserName", Me._LogUserName)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_LogUserPosition", Me._LogUserPosition)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CurrencyDefault", Me._CurrencyDefault)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_CurrencyDelivery", Me._CurrencyDelivery)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DeliveryUnitValue", Me._DeliveryUnitValue)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_OperationPlace", Me._OperationPlace)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_DelivererName", Me._DelivererName)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_IsInventarisation", Me._IsInventarisation)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_ROIItemStamp", Me._ROIItemStamp)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_IsTransfer", Me._IsTransfer)
                    SQLcmdNew.Parameters.AddWithValue("@MAT_TransferItemStamp", Me._TransferItemStamp)
                    ' The row count is taken before any change logging, so a failure while writing
                    ' a log item does not stop the update itself from having been applied.
                    Dim rowsAffected As Integer = SQLcmdNew.ExecuteNonQuery()
                    SQLcn.Close()
                    ' "E" marks the export entry as an edit. The entry is made whenever the row
                    ' exists, even if no field actually changed.
                    Dim myExportLogger As New clsExportLogger("_clsExMALogTransactionItem", Me._ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportLogger.UpdateNewEntry(IsFromExport)
                    ' Only seven fields are compared and logged: component number, date, quantity,
                    ' invoice, remarks, deliverer and operation place. Changes to any other field,
                    ' such as unit, code number or currencies, are saved without a change log
                    ' entry.
                    If Not myOldTransaction Is Nothing Then
                        'log changes
                        If Not _ComponentNumber = myOldTransaction.ComponentNumber Then
                            ' Each log item carries the new component number but the old title,
                            ' followed by a field label and the old and new values as text. The
                            ' session's DongleNumber is passed with every entry.
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Component number", myOldTransaction.ComponentNumber, _ComponentNumber, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        ' The comparison includes the time of day, but the log text uses
                        ' ToShortDateString. A change from 08:00 to 17:00 on the same day is
                        ' therefore logged with identical old and new strings.
                        If Not _DateTime = myOldTransaction.DateTime Then
                            ' ToShortDateString follows the current culture, so the stored text
                            ' depends on the regional settings of the machine that made the edit.
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Transaction date", myOldTransaction.DateTime.ToShortDateString, _DateTime.ToShortDateString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        ' Quantities are logged as their integer text. A change from 5 to 3 is
                        ' stored as old "5" and new "3".
                        If Not _Quantity = myOldTransaction.Quantity Then
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Quantity", myOldTransaction.Quantity.ToString, _Quantity.ToString, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        ' Invoice, remarks, deliverer and place are compared as plain strings. Any
                        ' textual difference, including added spaces, produces a log entry.
                        If Not _Invoice = myOldTransaction.Invoice Then
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Invoice", myOldTransaction.Invoice, _Invoice, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        If Not _Remarks = myOldTransaction.Remarks Then
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Remarks", myOldTransaction.Remarks, _Remarks, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        If Not _DelivererName = myOldTransaction.DelivererName Then
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Deliverer", myOldTransaction.DelivererName, _DelivererName, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                        If Not _OperationPlace = myOldTransaction.OperationPlace Then
                            ' OperationPlace is logged under the label "Delivery place", not under
                            ' its field name.
                            Dim myLogItem As New clsMALogItemItem(_ItemStamp, "Transaction", _ComponentNumber, myOldTransaction.ComponentTitle, "Edit", "Delivery place", myOldTransaction.OperationPlace, _OperationPlace, frmZALVINIA.ZALVINIA.DongleNumber, ConnectionString)
                            myLogItem.UpdateNew(False, "")
                        End If
                    End If
                    ' The row count is returned only after all change log entries have been
                    ' written.
                    Return rowsAffected
                Else
                    SQLcn.Close()
                    ' There is no row to edit. Nothing is written, no export entry is made and
                    ' nothing is logged.
                    Return -2
                End If
            Catch Ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(Ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLcn.Close()
            End Try
        Else
            ' As in UpdateNew, -4 means the connection string was empty and the database was never
            ' contacted.
            Return -4
        End If
    End Function
    ''' <summary>
    ''' The disposing argument is ignored. The method only records that disposal happened, since
    ''' every connection and reader is closed inside the method that opened it.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
       If Not Me.disposedValue Then
       End If
       Me.disposedValue = True
    End Sub

 #Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Follows the standard IDisposable pattern: the public Dispose forwards to the overridable
    ''' overload with True, then asks the runtime not to run a finalizer for this object.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
       ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
       Dispose(True)
       GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
