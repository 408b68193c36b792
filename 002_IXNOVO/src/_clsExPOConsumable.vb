' Holds one purchase-order consumable record and writes it into the POConsumables table of the
' database reached by VesselsConnectionString, reporting each outcome through a clsExportLogger
' built on the other connection string. An instance is either created fresh with a new GUID item
' stamp or loaded by an existing item stamp in the constructor. Its properties are then set, and
' one of UpdateNew, UpdateEdit or UpdateDelete is called with the sync file name. Each of those
' methods first probes the table with a SELECT, closes the reader, then runs its INSERT, UPDATE or
' DELETE on the same connection. Each path through them ends by setting the logger's Synchronized
' and SyncFileName and calling UpdateEditEntry(False), with a negative code in SyncError and in
' the return value on failure.
Imports System.Data.SqlClient

''' <summary>
''' This class is used to keep the purchase order consumable classes at.
''' </summary>
Public Class _clsExPOConsumable
    Implements IDisposable

    ''' <summary>
    ''' Foreign Keys
    ''' </summary>
    Private _ExportLoggerItemStamp As String

    ''' <summary>
    ''' Custom Properties
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' These fields mirror the PON_ columns of POConsumables one to one. The loading constructor
    ''' maps each DBNull column to False, an empty string or 0 rather than leaving it unset.
    ''' </summary>
    Private _IsOrderReasonRequired As Boolean
    Private _IsOriginalConsumable As Boolean
    Private _ConsumableNumber As String
    Private _ConsumableTitle As String
    Private _Remarks As String
    Private _UnitItemStamp As String
    ''' <summary>
    ''' A Single, so a database value is narrowed when loaded and goes back out as a
    ''' single-precision parameter. A price like 12.5 is kept exactly, but one with many decimal
    ''' digits may be rounded.
    ''' </summary>
    Private _UnitPrice As Single
    Private _UnitPriceCurrency As String

    ''' <summary>
    ''' The stamp is handed to the clsExportLogger constructor as well as stored here. Setting this
    ''' property later does not change the logger that was already built.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal Value As String)
            _ExportLoggerItemStamp = Value
        End Set
    End Property
    ''' <summary>
    ''' Key of the POConsumables row. UpdateEdit and UpdateDelete match on it, and UpdateNew matches
    ''' on it only when ConsumableNumber is empty.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal Value As String)
            _ItemStamp = Value
        End Set
    End Property
    Public Property IsOrderReasonRequired() As Boolean
        Get
            Return _IsOrderReasonRequired
        End Get
        Set(ByVal Value As Boolean)
            _IsOrderReasonRequired = Value
        End Set
    End Property
    Public Property IsOriginalConsumable() As Boolean
        Get
            Return _IsOriginalConsumable
        End Get
        Set(ByVal Value As Boolean)
            _IsOriginalConsumable = Value
        End Set
    End Property
    Public Property ConsumableNumber() As String
        Get
            Return _ConsumableNumber
        End Get
        Set(ByVal Value As String)
            _ConsumableNumber = Value
        End Set
    End Property
    Public Property ConsumableTitle() As String
        Get
            Return _ConsumableTitle
        End Get
        Set(ByVal Value As String)
            _ConsumableTitle = Value
        End Set
    End Property
    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal Value As String)
            _Remarks = Value
        End Set
    End Property
    Public Property UnitItemStamp() As String
        Get
            Return _UnitItemStamp
        End Get
        Set(ByVal Value As String)
            _UnitItemStamp = Value
        End Set
    End Property
    Public Property UnitPrice() As Single
        Get
            Return _UnitPrice
        End Get
        Set(ByVal Value As Single)
            _UnitPrice = Value
        End Set
    End Property
    Public Property UnitPriceCurrency() As String
        Get
            Return _UnitPriceCurrency
        End Get
        Set(ByVal Value As String)
            _UnitPriceCurrency = Value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented properties get backing fields named _ConnectionString and
    ''' _VesselsConnectionString, which is why the constructors assign those names directly.
    ''' </summary>
    Public Property ConnectionString() As String
    Public Property VesselsConnectionString() As String

    ''' <summary>
    ''' The exportlogger properties
    ''' </summary>
    Public ExportLogger As clsExportLogger

    ''' <summary>
    ''' Builds a new, unsaved record without touching the database. UpdateNew is the expected next
    ''' call to store it.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String)

        ' The logger uses the vessel connection string, while the POConsumables table is reached
        ' through VesselsConnectionString.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID makes the new record's stamp unique, so UpdateNew's lookup by stamp finds
        ' no row unless ConsumableNumber is set and already present.
        _ItemStamp = Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        _VesselsConnectionString = VesselsConnectionString

        _IsOrderReasonRequired = IsOrderReasonRequired
        _IsOriginalConsumable = False
        _ConsumableNumber = ""
        _ConsumableTitle = ""
        _Remarks = ""
        _UnitItemStamp = ""
        _UnitPrice = 0
        _UnitPriceCurrency = ""

    End Sub

    ''' <summary>
    ''' Loads an existing record when a stamp is given; otherwise it behaves like the other
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String,
                   ByVal VesselConnectionString As String, ByVal VesselsConnectionString As String)

        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        If ItemStamp <> "" Then
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString
            ' With an empty VesselsConnectionString no read happens. The remaining fields keep
            ' their type defaults, so the strings are Nothing rather than "".
            If VesselsConnectionString <> "" Then
                Dim sSQL = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                Dim VSR As SqlDataReader
                Dim VCN As New SqlConnection(_VesselsConnectionString)
                Dim VCM As New SqlCommand(sSQL, VCN)
                ' The stamp is passed as a parameter, so its text is never spliced into the SQL.
                VCM.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
                Try
                    VCN.Open()
                    VSR = VCM.ExecuteReader
                    ' Only the first row is read; any further rows with the same stamp are
                    ' ignored.
                    If VSR.Read Then
                        If VSR("PON_IsOrderReasonRequired") Is DBNull.Value Then
                            _IsOrderReasonRequired = False
                        Else
                            ' Assigning the raw column Object to a Boolean field relies on
                            ' implicit conversion, so a bit column reads as True or False.
                            _IsOrderReasonRequired = VSR("PON_IsOrderReasonRequired")
                        End If
                        If VSR("PON_IsOriginalConsumable") Is DBNull.Value Then
                            _IsOriginalConsumable = False
                        Else
                            _IsOriginalConsumable = VSR("PON_IsOriginalConsumable")
                        End If
                        If VSR("PON_ConsumableNumber") Is DBNull.Value Then
                            _ConsumableNumber = ""
                        Else
                            _ConsumableNumber = VSR("PON_ConsumableNumber").ToString
                        End If
                        If VSR("PON_ConsumableTitle") Is DBNull.Value Then
                            _ConsumableTitle = ""
                        Else
                            _ConsumableTitle = VSR("PON_ConsumableTitle").ToString
                        End If
                        If VSR("PON_Remarks") Is DBNull.Value Then
                            _Remarks = ""
                        Else
                            _Remarks = VSR("PON_Remarks").ToString
                        End If
                        If VSR("PON_UnitItemStamp") Is DBNull.Value Then
                            _UnitItemStamp = ""
                        Else
                            _UnitItemStamp = VSR("PON_UnitItemStamp").ToString
                        End If
                        If VSR("PON_UnitPrice") Is DBNull.Value Then
                            _UnitPrice = 0
                        Else
                            ' The numeric column value is converted to Single here, which is where
                            ' the narrowing noted on _UnitPrice happens.
                            _UnitPrice = VSR("PON_UnitPrice")
                        End If
                        If VSR("PON_UnitPriceCurrency") Is DBNull.Value Then
                            _UnitPriceCurrency = ""
                        Else
                            _UnitPriceCurrency = VSR("PON_UnitPriceCurrency").ToString
                        End If
                    Else
                        ' When no row has the stamp, the given stamp is kept and the other fields
                        ' get defaults. A later UpdateNew would then insert the row under that
                        ' same stamp.
                        _IsOrderReasonRequired = False
                        _IsOriginalConsumable = False
                        _ConsumableNumber = ""
                        _ConsumableTitle = ""
                        _Remarks = ""
                        _UnitItemStamp = ""
                        _UnitPrice = 0
                        _UnitPriceCurrency = ""
                        _ConnectionString = VesselConnectionString
                        _VesselsConnectionString = VesselsConnectionString
                    End If
                    ' The reader is closed before the connection so both are released on the
                    ' success path.
                    VSR.Close()
                    VCN.Close()
                Catch ex As Exception
                    VCN.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExPOConsumable_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        Else
            ' An empty stamp means there is nothing to load, so a new GUID is generated exactly as
            ' in the first constructor.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = Guid.NewGuid.ToString
            _IsOrderReasonRequired = False
            _IsOriginalConsumable = False
            _ConsumableNumber = ""
            _ConsumableTitle = ""
            _Remarks = ""
            _UnitItemStamp = ""
            _UnitPrice = 0
            _UnitPriceCurrency = ""
            _ConnectionString = VesselConnectionString
            _VesselsConnectionString = VesselsConnectionString
        End If

    End Sub

    ''' <summary>
    ''' Update the vessel database with the implies insert from the imported data file
    ''' </summary>
    ''' <returns>
    ''' 0='No Error
    ''' -1=Duplicate Entry
    ''' -2=Missing Entry
    ''' -3=Error in Delete
    ''' -4=Unknown Error
    ''' </returns>
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer
        ' Without a VesselsConnectionString nothing can be written, so the attempt is logged and
        ' reported as -4.
        If _VesselsConnectionString <> "" Then
            Dim VSR As SqlDataReader
            Dim VCN As New SqlConnection(_VesselsConnectionString)
            Dim sSQL = ""
            ' The duplicate check uses the consumable number when there is one. For example,
            ' number "C-100" looks for any row with that number, even under another stamp, while
            ' an empty number falls back to the item stamp.
            Select Case _ConsumableNumber
                Case Is <> ""
                    sSQL = "SELECT * FROM POConsumables WHERE PON_ConsumableNumber=@PON_ConsumableNumber"
                Case Is = ""
                    sSQL = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            End Select
            Dim VCM As New SqlCommand(sSQL, VCN)
            ' Both parameters are always added; the one not named in the chosen SELECT is simply
            ' not referenced by its text.
            VCM.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
            VCM.Parameters.AddWithValue("@PON_ConsumableNumber", _ConsumableNumber)
            Try
                VCN.Open()
                VSR = VCM.ExecuteReader
                ' No matching row means the record is new, so it is inserted.
                If Not VSR.Read Then
                    ' The reader must be closed before another command runs on the same
                    ' connection, because an open data reader blocks the connection for other
                    ' commands.
                    VSR.Close()

                    ' The INSERT names no columns, so its nine values must match the table's
                    ' column order exactly.
                    sSQL = "INSERT INTO POConsumables VALUES (@PON_ItemStamp, @PON_IsOrderReasonRequired, @PON_IsOriginalConsumable, @PON_ConsumableNumber, @PON_ConsumableTitle, @PON_Remarks, @PON_UnitItemStamp, " & _
                    "@PON_UnitPrice, @PON_UnitPriceCurrency)"
                    Dim VDA As New SqlCommand(sSQL, VCN)
                    VDA.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
                    VDA.Parameters.AddWithValue("@PON_IsOrderReasonRequired", _IsOrderReasonRequired)
                    VDA.Parameters.AddWithValue("@PON_IsOriginalConsumable", _IsOriginalConsumable)
                    VDA.Parameters.AddWithValue("@PON_ConsumableNumber", _ConsumableNumber)
                    VDA.Parameters.AddWithValue("@PON_ConsumableTitle", _ConsumableTitle)
                    VDA.Parameters.AddWithValue("@PON_Remarks", _Remarks)
                    VDA.Parameters.AddWithValue("@PON_UnitItemStamp", _UnitItemStamp)
                    VDA.Parameters.AddWithValue("@PON_UnitPrice", _UnitPrice)
                    VDA.Parameters.AddWithValue("@PON_UnitPriceCurrency", _UnitPriceCurrency)
                    ' The return value is the affected row count from ExecuteNonQuery, so a
                    ' single-row insert returns 1.
                    Dim Result As Integer = VDA.ExecuteNonQuery
                    VCN.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                End If
                ' A row already exists for the number or stamp, so nothing is inserted and -1
                ' (Duplicate Entry) is logged and returned.
                VSR.Close()
                VCN.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -1
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -1
            Catch ex As Exception
                ' After an exception the connection is closed, the error is logged and -4 (Unknown
                ' Error) is returned to the caller.
                VCN.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExPOConsumable_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -4
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -4
            End Try
        Else
            ' The same -4 path as the exception handler, taken when there is no
            ' VesselsConnectionString.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Update the vessel database with the implies update from the imported data file
    ''' </summary>
    ''' <returns>
    ''' 0='No Error
    ''' -1=Duplicate Entry
    ''' -2=Missing Entry
    ''' -3=Error in Delete
    ''' -4=Unknown Error
    ''' </returns>
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer
        ' Without a VesselsConnectionString the update is logged and returned as -4, matching
        ' UpdateNew.
        If _VesselsConnectionString <> "" Then
            Dim VSR As SqlDataReader
            Dim VCN As New SqlConnection(_VesselsConnectionString)
            ' Unlike UpdateNew, the existence check here always uses the item stamp, so a changed
            ' ConsumableNumber is simply written over the stored one.
            Dim sSQL = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            Dim VCM As New SqlCommand(sSQL, VCN)
            VCM.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
            Try
                VCN.Open()
                VSR = VCM.ExecuteReader
                If VSR.Read Then
                    VSR.Close()

                    ' Every column is overwritten from the fields, including the stamp set to its
                    ' own value. Any field left at its default replaces the stored value.
                    sSQL = "UPDATE POConsumables SET PON_ItemStamp=@PON_ItemStamp, PON_IsOrderReasonRequired=@PON_IsOrderReasonRequired, " & _
                    "PON_IsOriginalConsumable=@PON_IsOriginalConsumable, PON_ConsumableNumber=@PON_ConsumableNumber, " & _
                    "PON_ConsumableTitle=@PON_ConsumableTitle, " & _
                    "PON_Remarks=@PON_Remarks, PON_UnitItemStamp=@PON_UnitItemStamp, PON_UnitPrice=@PON_UnitPrice, PON_UnitPriceCurrency=@PON_UnitPriceCurrency " & _
                    "WHERE PON_ItemStamp=@PON_ItemStamp"
                    Dim VDA As New SqlCommand(sSQL, VCN)
                    VDA.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
                    VDA.Parameters.AddWithValue("@PON_IsOrderReasonRequired", _IsOrderReasonRequired)
                    VDA.Parameters.AddWithValue("@PON_IsOriginalConsumable", _IsOriginalConsumable)
                    VDA.Parameters.AddWithValue("@PON_ConsumableNumber", _ConsumableNumber)
                    VDA.Parameters.AddWithValue("@PON_ConsumableTitle", _ConsumableTitle)
                    VDA.Parameters.AddWithValue("@PON_Remarks", _Remarks)
                    VDA.Parameters.AddWithValue("@PON_UnitItemStamp", _UnitItemStamp)
                    VDA.Parameters.AddWithValue("@PON_UnitPrice", _UnitPrice)
                    VDA.Parameters.AddWithValue("@PON_UnitPriceCurrency", _UnitPriceCurrency)
                    ' Returns the affected row count; if several rows share the stamp, all are
                    ' updated and the count reflects that.
                    Dim Result As Integer = VDA.ExecuteNonQuery
                    VCN.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                End If
                ' No row has the stamp, so nothing is updated and -2 (Missing Entry) is logged and
                ' returned.
                VSR.Close()
                VCN.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -2
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -2
            Catch ex As Exception
                ' Any database or conversion error lands here and is reported as -4 after the
                ' connection is closed.
                VCN.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExPOConsumable_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -4
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -4
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Update the vessel database with the implies delete from the imported data file
    ''' </summary>
    ''' <returns>
    ''' 0='No Error
    ''' -1=Duplicate Entry
    ''' -2=Missing Entry
    ''' -3=Error in Delete
    ''' -4=Unknown Error
    ''' </returns>
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer
        ' Without a VesselsConnectionString the delete is logged and returned as -4.
        If _VesselsConnectionString <> "" Then
            Dim VSR As SqlDataReader
            Dim VCN As New SqlConnection(_VesselsConnectionString)
            Dim sSQL = "SELECT * FROM POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
            Dim VCM As New SqlCommand(sSQL, VCN)
            VCM.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
            Try
                VCN.Open()
                VSR = VCM.ExecuteReader
                If VSR.Read Then
                    VSR.Close()

                    ' T-SQL accepts DELETE without FROM. Every row with the stamp is removed, and
                    ' the returned count says how many.
                    sSQL = "DELETE POConsumables WHERE PON_ItemStamp=@PON_ItemStamp"
                    Dim VDA As New SqlCommand(sSQL, VCN)
                    VDA.Parameters.AddWithValue("@PON_ItemStamp", _ItemStamp)
                    Dim Result As Integer = VDA.ExecuteNonQuery
                    VCN.Close()
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)
                    Return Result
                End If
                ' No row has the stamp, so nothing is deleted and -3 is logged and returned.
                VSR.Close()
                VCN.Close()
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -3
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -3
            Catch ex As Exception
                ' Exceptions from the probe or the delete are reported as -4, like the other
                ' update methods.
                VCN.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExPOConsumable_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -4
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)
                Return -4
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose has run, so a repeated call is detected.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' Only the flag is set here; connections are opened and closed inside each method, not
        ' kept by the object.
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
