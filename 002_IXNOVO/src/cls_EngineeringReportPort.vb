''' <summary>
''' Holds the port data of one DR item, looked up in the DRItems table by its item stamp: the port
''' name, the end date and the aft and forward drafts, with the mid draft worked out as their
''' average. The constructor does all the loading. A NULL column is replaced by a default (empty
''' name, today's date, zero draft), and the same defaults apply when no row matches. With no stamp
''' or no connection string it makes a detached object with a fresh GUID stamp instead. Errors are
''' shown in a message box rather than passed to the caller, and Dispose only records that it was
''' called.
''' </summary>
Public Class cls_EngineeringReportPort
    Implements IDisposable

    Private _ItemStamp As String
    Private _PortName As String
    Private _DateEnd As Date
    Private _DraftAFT As Single
    Private _DraftFWD As Single
    ''' <summary>
    ''' Never read from the database; set only by the constructor as the average of the forward and
    ''' aft drafts, and not recomputed when DraftFWD or DraftAFT are changed later.
    ''' </summary>
    Private _DraftMID As Single
    Private _ConnectionString As String

    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    Public Property PortName() As String
        Get
            Return _PortName
        End Get
        Set(ByVal value As String)
            _PortName = value
        End Set
    End Property

    Public Property DateEnd() As Date
        Get
            Return _DateEnd
        End Get
        Set(ByVal value As Date)
            _DateEnd = value
        End Set
    End Property

    Public Property DraftAFT() As Single
        Get
            Return _DraftAFT
        End Get
        Set(ByVal value As Single)
            _DraftAFT = value
        End Set
    End Property

    Public Property DraftFWD() As Single
        Get
            Return _DraftFWD
        End Get
        Set(ByVal value As Single)
            _DraftFWD = value
        End Set
    End Property

    Public Property DraftMID() As Single
        Get
            Return _DraftMID
        End Get
        Set(ByVal value As Single)
            _DraftMID = value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    Public Sub New(nItemStamp As String, nConnectionString As String)
        _ItemStamp = nItemStamp
        _ConnectionString = nConnectionString
        ' Both the stamp and the connection string must be non-empty for a lookup; if either is
        ' empty, the else branch builds a detached object.
        If _ItemStamp <> "" And _ConnectionString <> "" Then
            Dim connection As New SqlClient.SqlConnection(_ConnectionString)
            Dim str As String = "SELECT PortName, DateEnd, DraftAFT, DraftFWD FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim command As New SqlClient.SqlCommand(str, connection)
            command.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                connection.Open()
                Dim reader As SqlClient.SqlDataReader = command.ExecuteReader
                ' Only the first matching row is read.
                If (reader.Read) Then
                    If (reader("PortName") Is System.DBNull.Value) Then
                        _PortName = ""
                    Else
                        _PortName = reader("PortName").ToString
                    End If
                    If (reader("DateEnd") Is System.DBNull.Value) Then
                        ' A missing end date falls back to the current day, not to an empty date.
                        _DateEnd = Date.Today
                    Else
                        _DateEnd = reader("DateEnd")
                    End If
                    If (reader("DraftAFT") Is System.DBNull.Value) Then
                        _DraftAFT = 0
                    Else
                        _DraftAFT = reader("DraftAFT")
                    End If
                    If (reader("DraftFWD") Is System.DBNull.Value) Then
                        _DraftFWD = 0
                    Else
                        _DraftFWD = reader("DraftFWD")
                    End If
                    ' Example: a forward draft of 4.2 and an aft draft of 5.0 give a mid draft of
                    ' 4.6. A NULL draft counts as 0, so a NULL forward draft with an aft draft of
                    ' 5.0 gives 2.5.
                    _DraftMID = (_DraftFWD + _DraftAFT) / 2
                Else
                    _PortName = ""
                    _DateEnd = Date.Today
                    _DraftAFT = 0
                    _DraftFWD = 0
                    _DraftMID = 0
                End If
                reader.Close()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' A fresh GUID gives the detached object its own stamp. The connection string is
            ' cleared even if one was passed, so such an object never refers back to the database.
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = ""
            _PortName = ""
            _DateEnd = Date.Today
            _DraftAFT = 0
            _DraftFWD = 0
            _DraftMID = 0
        End If
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean = False
    ''' <summary>
    ''' Only sets the flag; the object holds no connection after its constructor returns, since both
    ''' paths there close it.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
