' Holds one POCurrency row, keyed by an item stamp: a currency date, a default-currency string and
' eight Single rates. Objects either start blank with a fresh GUID stamp, or are filled from the
' database by the second constructor or by Load, which run the same parameterized SELECT and turn
' NULL columns into today's date, an empty string or zero. UpdateNew, UpdateEdit and UpdateDelete
' each first check whether a row with the current stamp exists, then insert, update or delete only
' when that check allows. They return the affected-row count or a negative code, and database
' errors are shown in a DevExpress message box rather than thrown to the caller.
Imports System.Data.SqlClient

Public Class clsPOCurrency
    Implements IDisposable

#Region "Attributes"

    ''' <summary>
    ''' Key matched against POC_ItemStamp by every query; when no stamp is supplied it is set to a
    ''' new GUID string.
    ''' </summary>
    Private _ItemStamp As String
    Private _CurrencyDate As Date
    Private _CurrencyDefault As String
    ''' <summary>
    ''' Rates are held as Single, so values read from the database are narrowed implicitly and keep
    ''' only Single precision (about seven significant digits).
    ''' </summary>
    Private _USD As Single
    Private _PLN As Single
    Private _EUR As Single
    Private _GBP As Single
    Private _SEK As Single
    Private _DKK As Single
    Private _NOK As Single
    Private _CHF As Single
    ''' <summary>
    ''' When this is empty, the database methods do no work: Load leaves the rates untouched, and
    ''' the Update methods return -4.
    ''' </summary>
    Private _VesselsConnectionString As String

#End Region

    ''' <summary>
    ''' Changing the stamp does not reload or move data; it only changes which row later Load or
    ''' Update calls address.
    ''' </summary>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property CurrencyDate As Date
        Get
            Return _CurrencyDate
        End Get
        Set(value As Date)
            _CurrencyDate = value
        End Set
    End Property
    Public Property CurrencyDefault As String
        Get
            Return _CurrencyDefault
        End Get
        Set(value As String)
            _CurrencyDefault = value
        End Set
    End Property
    Public Property USD As Single
        Get
            Return _USD
        End Get
        Set(value As Single)
            _USD = value
        End Set
    End Property
    Public Property PLN As Single
        Get
            Return _PLN
        End Get
        Set(value As Single)
            _PLN = value
        End Set
    End Property
    Public Property EUR As Single
        Get
            Return _EUR
        End Get
        Set(value As Single)
            _EUR = value
        End Set
    End Property
    Public Property GBP As Single
        Get
            Return _GBP
        End Get
        Set(value As Single)
            _GBP = value
        End Set
    End Property
    Public Property SEK As Single
        Get
            Return _SEK
        End Get
        Set(value As Single)
            _SEK = value
        End Set
    End Property
    Public Property DKK As Single
        Get
            Return _DKK
        End Get
        Set(value As Single)
            _DKK = value
        End Set
    End Property
    Public Property NOK As Single
        Get
            Return _NOK
        End Get
        Set(value As Single)
            _NOK = value
        End Set
    End Property
    Public Property CHF As Single
        Get
            Return _CHF
        End Get
        Set(value As Single)
            _CHF = value
        End Set
    End Property
    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a blank record that has not been saved, with a new GUID stamp, today's date, an empty
    ''' default currency and all rates at 0; nothing is read, so UpdateNew is the call that would
    ''' store it.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)

        _ItemStamp = System.Guid.NewGuid.ToString
        _VesselsConnectionString = VesselsConnectionString

        _CurrencyDate = Date.Today
        _CurrencyDefault = ""
        _USD = 0
        _PLN = 0
        _EUR = 0
        _GBP = 0
        _SEK = 0
        _DKK = 0
        _NOK = 0
        _CHF = 0

    End Sub
    ''' <summary>
    ''' With a non-empty stamp and connection string the record is read from the database; with a
    ''' non-empty stamp but an empty connection string only the two strings are set, so the date
    ''' stays Date.MinValue, CurrencyDefault stays Nothing and the rates stay 0.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselsConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        ' An empty stamp is treated as a request for a new record, handled by the Else branch at
        ' the end.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _VesselsConnectionString = VesselsConnectionString

            If VesselsConnectionString <> "" Then
                Dim sVesselsConnectionString As String = _VesselsConnectionString
                Dim cnVessel As New SqlConnection(sVesselsConnectionString)
                ' Columns are read back by name below, so the column order of SELECT * does not
                ' matter here.
                Dim cmSQL As String = "SELECT * FROM POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
                Dim cmVessel As New SqlCommand(cmSQL, cnVessel)
                ' The stamp goes in as a parameter rather than being joined into the SQL text.
                cmVessel.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
                Try
                    cnVessel.Open()
                    Dim drVessel As SqlDataReader = cmVessel.ExecuteReader
                    ' Only the first matching row is read; any further rows with the same stamp
                    ' are ignored.
                    If drVessel.Read Then
                        ' Each column is checked against DBNull before assignment, because
                        ' assigning DBNull to a Date, String or Single would throw.
                        If drVessel("POC_CurrencyDate") Is System.DBNull.Value Then
                            _CurrencyDate = Date.Today
                        Else
                            ' The Object from the reader is converted implicitly to Date, as the
                            ' other columns below are to Single, which relies on late-bound
                            ' conversion being allowed in this project.
                            _CurrencyDate = drVessel("POC_CurrencyDate")
                        End If
                        If drVessel("POC_CurrencyDefault") Is System.DBNull.Value Then
                            _CurrencyDefault = ""
                        Else
                            _CurrencyDefault = drVessel("POC_CurrencyDefault").ToString
                        End If
                        If drVessel("POC_USD") Is System.DBNull.Value Then
                            _USD = 0
                        Else
                            _USD = drVessel("POC_USD")
                        End If
                        If drVessel("POC_PLN") Is System.DBNull.Value Then
                            _PLN = 0
                        Else
                            _PLN = drVessel("POC_PLN")
                        End If
                        If drVessel("POC_EUR") Is System.DBNull.Value Then
                            _EUR = 0
                        Else
                            _EUR = drVessel("POC_EUR")
                        End If
                        If drVessel("POC_GBP") Is System.DBNull.Value Then
                            _GBP = 0
                        Else
                            _GBP = drVessel("POC_GBP")
                        End If
                        If drVessel("POC_SEK") Is System.DBNull.Value Then
                            _SEK = 0
                        Else
                            _SEK = drVessel("POC_SEK")
                        End If
                        If drVessel("POC_DKK") Is System.DBNull.Value Then
                            _DKK = 0
                        Else
                            _DKK = drVessel("POC_DKK")
                        End If
                        If drVessel("POC_NOK") Is System.DBNull.Value Then
                            _NOK = 0
                        Else
                            _NOK = drVessel("POC_NOK")
                        End If
                        If drVessel("POC_CHF") Is System.DBNull.Value Then
                            _CHF = 0
                        Else
                            _CHF = drVessel("POC_CHF")
                        End If
                    Else
                        ' No row exists for this stamp, so the object is blanked but keeps the
                        ' requested stamp; a later UpdateNew would insert it under that stamp.
                        _VesselsConnectionString = VesselsConnectionString

                        _CurrencyDate = Date.Today
                        _CurrencyDefault = ""
                        _USD = 0
                        _PLN = 0
                        _EUR = 0
                        _GBP = 0
                        _SEK = 0
                        _DKK = 0
                        _NOK = 0
                        _CHF = 0

                    End If
                    ' The reader is closed before the connection; the Finally block closes the
                    ' connection again on every path.
                    drVessel.Close()
                    cnVessel.Close()
                Catch ex As Exception
                    ' After an error, fields already read keep their loaded values and the rest
                    ' keep their type defaults; the constructor still completes, so the caller
                    ' gets a partly filled object.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Calling Close on a connection that is already closed has no effect, so the
                    ' second Close here is harmless.
                    cnVessel.Close()
                End Try
            End If
        Else
            _ItemStamp = System.Guid.NewGuid.ToString
            _VesselsConnectionString = VesselsConnectionString

            _CurrencyDate = Date.Today
            _CurrencyDefault = ""
            _USD = 0
            _PLN = 0
            _EUR = 0
            _GBP = 0
            _SEK = 0
            _DKK = 0
            _NOK = 0
            _CHF = 0

        End If

    End Sub

    ''' <summary>
    ''' Repeats the read done by the second constructor but uses the connection string already
    ''' stored on the object, so it can reload the same instance for another stamp.
    ''' </summary>
    Public Sub Load(ByVal ItemStamp As String)

        If ItemStamp <> "" Then
            ' The stamp is replaced before the connection string is checked; with an empty
            ' connection string the object then has the new stamp but keeps the previous record's
            ' date, currency and rates.
            _ItemStamp = ItemStamp

            If _VesselsConnectionString <> "" Then
                Dim sVesselsConnectionString As String = _VesselsConnectionString
                Dim cnVessel As New SqlConnection(sVesselsConnectionString)
                Dim cmSQL As String = "SELECT * FROM POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
                Dim cmVessel As New SqlCommand(cmSQL, cnVessel)
                cmVessel.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
                Try
                    cnVessel.Open()
                    Dim drVessel As SqlDataReader = cmVessel.ExecuteReader
                    If drVessel.Read Then
                        If drVessel("POC_CurrencyDate") Is System.DBNull.Value Then
                            _CurrencyDate = Date.Today
                        Else
                            _CurrencyDate = drVessel("POC_CurrencyDate")
                        End If
                        If drVessel("POC_CurrencyDefault") Is System.DBNull.Value Then
                            _CurrencyDefault = ""
                        Else
                            _CurrencyDefault = drVessel("POC_CurrencyDefault").ToString
                        End If
                        If drVessel("POC_USD") Is System.DBNull.Value Then
                            _USD = 0
                        Else
                            _USD = drVessel("POC_USD")
                        End If
                        If drVessel("POC_PLN") Is System.DBNull.Value Then
                            _PLN = 0
                        Else
                            _PLN = drVessel("POC_PLN")
                        End If
                        If drVessel("POC_EUR") Is System.DBNull.Value Then
                            _EUR = 0
                        Else
                            _EUR = drVessel("POC_EUR")
                        End If
                        If drVessel("POC_GBP") Is System.DBNull.Value Then
                            _GBP = 0
                        Else
                            _GBP = drVessel("POC_GBP")
                        End If
                        If drVessel("POC_SEK") Is System.DBNull.Value Then
                            _SEK = 0
                        Else
                            _SEK = drVessel("POC_SEK")
                        End If
                        If drVessel("POC_DKK") Is System.DBNull.Value Then
                            _DKK = 0
                        Else
                            _DKK = drVessel("POC_DKK")
                        End If
                        If drVessel("POC_NOK") Is System.DBNull.Value Then
                            _NOK = 0
                        Else
                            _NOK = drVessel("POC_NOK")
                        End If
                        If drVessel("POC_CHF") Is System.DBNull.Value Then
                            _CHF = 0
                        Else
                            _CHF = drVessel("POC_CHF")
                        End If
                    Else
                        _CurrencyDate = Date.Today
                        _CurrencyDefault = ""
                        _USD = 0
                        _PLN = 0
                        _EUR = 0
                        _GBP = 0
                        _SEK = 0
                        _DKK = 0
                        _NOK = 0
                        _CHF = 0

                    End If
                    drVessel.Close()
                    cnVessel.Close()
                Catch ex As Exception
                    ' On failure the message is shown and the object is left partly loaded, as in
                    ' the constructor.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    cnVessel.Close()
                End Try
            End If
        Else
            ' An empty stamp gives the object a new GUID and blank values, but its connection
            ' string is kept.
            _ItemStamp = System.Guid.NewGuid.ToString

            _CurrencyDate = Date.Today
            _CurrencyDefault = ""
            _USD = 0
            _PLN = 0
            _EUR = 0
            _GBP = 0
            _SEK = 0
            _DKK = 0
            _NOK = 0
            _CHF = 0

        End If
    End Sub

    ''' <summary>
    ''' Inserts the current values only if no row has this stamp. It returns the insert's
    ''' affected-row count, normally 1; -1 if the row already exists; -4 if there is no connection
    ''' string; and 0 after an exception, because the Catch path reaches no Return and the function
    ''' keeps its default value.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sVesselsConnectionString As String = _VesselsConnectionString
            Dim cnVessel As New SqlConnection(sVesselsConnectionString)
            Dim cmSQL As String = "SELECT * FROM POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
            Dim cmVessel As New SqlCommand(cmSQL, cnVessel)
            cmVessel.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
            Try
                cnVessel.Open()
                Dim drVessel As SqlDataReader = cmVessel.ExecuteReader
                ' The reader must be closed before the insert command runs on the same connection,
                ' since a connection allows only one open reader unless multiple active result
                ' sets are enabled.
                If Not drVessel.Read Then
                    drVessel.Close()
                    ' insert
                    cmSQL = "INSERT INTO POCurrency VALUES (@POC_ItemStamp, @POC_CurrencyDate, @POC_CurrencyDefault, @POC_USD, @POC_PLN, @POC_EUR, @POC_GBP, @POC_SEK, @POC_DKK, @POC_NOK, @POC_CHF)"
                    ' The INSERT lists no column names, so the eleven values must match the
                    ' table's column order: stamp, date, default currency, then USD, PLN, EUR,
                    ' GBP, SEK, DKK, NOK, CHF.
                    Dim cmVesselInsert As New SqlCommand(cmSQL, cnVessel)
                    cmVesselInsert.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CurrencyDate", _CurrencyDate)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CurrencyDefault", _CurrencyDefault)
                    cmVesselInsert.Parameters.AddWithValue("@POC_USD", _USD)
                    cmVesselInsert.Parameters.AddWithValue("@POC_PLN", _PLN)
                    cmVesselInsert.Parameters.AddWithValue("@POC_EUR", _EUR)
                    cmVesselInsert.Parameters.AddWithValue("@POC_GBP", _GBP)
                    cmVesselInsert.Parameters.AddWithValue("@POC_SEK", _SEK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_DKK", _DKK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_NOK", _NOK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CHF", _CHF)

                    ' ExecuteNonQuery returns the number of rows the INSERT affected.
                    Dim iVesselInsert As Integer = cmVesselInsert.ExecuteNonQuery

                    cnVessel.Close()
                    Return iVesselInsert
                Else
                    cnVessel.Close()
                    Return -1
                End If
            Catch ex As Exception
                ' After showing the error, execution leaves through Finally and the function
                ' returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cnVessel.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Overwrites every column of an existing row with the object's current values. It returns the
    ''' affected-row count; -2 if no row has this stamp; -4 if there is no connection string; and 0
    ''' after an exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sVesselsConnectionString As String = _VesselsConnectionString
            Dim cnVessel As New SqlConnection(sVesselsConnectionString)
            Dim cmSQL As String = "SELECT * FROM POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
            Dim cmVessel As New SqlCommand(cmSQL, cnVessel)
            cmVessel.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
            Try
                cnVessel.Open()
                Dim drVessel As SqlDataReader = cmVessel.ExecuteReader
                If drVessel.Read Then
                    drVessel.Close()
                    ' update
                    cmSQL = "UPDATE POCurrency SET POC_ItemStamp=@POC_ItemStamp, POC_CurrencyDate=@POC_CurrencyDate, POC_CurrencyDefault=@POC_CurrencyDefault, POC_USD=@POC_USD, POC_PLN=@POC_PLN, POC_EUR=@POC_EUR, POC_GBP=@POC_GBP, POC_SEK=@POC_SEK, POC_DKK=@POC_DKK, POC_NOK=@POC_NOK, POC_CHF=@POC_CHF WHERE POC_ItemStamp=@POC_ItemStamp"
                    Dim cmVesselInsert As New SqlCommand(cmSQL, cnVessel)
                    cmVesselInsert.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CurrencyDate", _CurrencyDate)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CurrencyDefault", _CurrencyDefault)
                    cmVesselInsert.Parameters.AddWithValue("@POC_USD", _USD)
                    cmVesselInsert.Parameters.AddWithValue("@POC_PLN", _PLN)
                    cmVesselInsert.Parameters.AddWithValue("@POC_EUR", _EUR)
                    cmVesselInsert.Parameters.AddWithValue("@POC_GBP", _GBP)
                    cmVesselInsert.Parameters.AddWithValue("@POC_SEK", _SEK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_DKK", _DKK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_NOK", _NOK)
                    cmVesselInsert.Parameters.AddWithValue("@POC_CHF", _CHF)

                    ' The count can exceed 1 if several rows share the stamp, because the WHERE
                    ' clause matches them all.
                    Dim iVesselInsert As Integer = cmVesselInsert.ExecuteNonQuery

                    cnVessel.Close()
                    Return iVesselInsert
                Else
                    cnVessel.Close()
                    Return -2
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cnVessel.Close()
            End Try
        Else
            Return -4
        End If
    End Function
    ''' <summary>
    ''' Removes the row for the current stamp if one exists. It returns the number of rows deleted;
    ''' -3 if none matched; -4 if there is no connection string; and 0 after an exception. The
    ''' object's fields are left as they are, so UpdateNew could store them again.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If _VesselsConnectionString <> "" Then
            Dim sVesselsConnectionString As String = _VesselsConnectionString
            Dim cnVessel As New SqlConnection(sVesselsConnectionString)
            Dim cmSQL As String = "SELECT * FROM POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
            Dim cmVessel As New SqlCommand(cmSQL, cnVessel)
            cmVessel.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)
            Try
                cnVessel.Open()
                Dim drVessel As SqlDataReader = cmVessel.ExecuteReader
                If drVessel.Read Then
                    drVessel.Close()
                    ' exists, delete
                    cmSQL = "DELETE POCurrency WHERE POC_ItemStamp=@POC_ItemStamp"
                    Dim cmVesselDelete As New SqlCommand(cmSQL, cnVessel)
                    cmVesselDelete.Parameters.AddWithValue("@POC_ItemStamp", _ItemStamp)

                    Dim iVesselInsert As Integer = cmVesselDelete.ExecuteNonQuery

                    cnVessel.Close()
                    Return iVesselInsert
                Else
                    cnVessel.Close()
                    ' The existence check found nothing, so no DELETE is sent.
                    Return -3
                End If
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cnVessel.Close()
            End Try
        Else
            Return -4
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' The class holds no open connection between calls, because each database method opens and
    ''' closes its own; Dispose therefore only records that it has run.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeated Dispose calls do nothing new, though the disposing branch
        ' currently releases nothing.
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
        ' Tells the garbage collector that no finalizer work remains for this object.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
