' Represents one row of the DRDocuments table, which ties a DR item to a document through their
' ItemStamp values. One constructor creates a fresh link with a new GUID stamp. The other loads an
' existing row by stamp, or starts a blank record with a new GUID when the stamp is empty. Both
' constructors can build the linked clsDocument in the public Document field, which DisposeMe
' later releases. UpdateNew, UpdateEdit and UpdateDelete each check for the row first, write
' through their own connection, log the change with clsExportLogger, and return the affected row
' count or a negative code.
Imports DevExpress.XtraBars.ViewInfo
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class clsDRDocument
    Implements IDisposable
#Region "Attributes"

    Private _ItemStamp As String
    Private _DRItemItemStamp As String
    Private _DocumentItemStamp As String
    Private _IsDeleted As Boolean
    ''' <summary>
    ''' Every database call in this class uses this value, and an empty string makes the three write
    ''' methods return -4.
    ''' </summary>
    Private _ConnectionString As String

#End Region

#Region "Properties"

    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
        End Set
    End Property
    Public Property DocumentItemStamp As String
        Get
            Return _DocumentItemStamp
        End Get
        Set(value As String)
            _DocumentItemStamp = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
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

#End Region

#Region "Classes"

    ''' <summary>
    ''' Stays Nothing in several cases: when the loading constructor gets an empty stamp or
    ''' connection string, when it catches an error before the document load, or when it is called
    ''' with IsFromExport True.
    ''' </summary>
    Public Document As clsDocument

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds a new, unsaved link with a fresh GUID stamp and IsDeleted False, and loads the linked
    ''' clsDocument at once from DocumentItemStamp. Nothing reaches the table until UpdateNew runs.
    ''' </summary>
    Public Sub New(ByVal DRItemItemStamp As String, ByVal DocumentItemStamp As String, VesselConnectionString As String)

        _ItemStamp = System.Guid.NewGuid.ToString()
        _DRItemItemStamp = DRItemItemStamp
        _DocumentItemStamp = DocumentItemStamp
        _IsDeleted = False
        _ConnectionString = VesselConnectionString

        Document = New clsDocument(_DocumentItemStamp, _ConnectionString, False)

    End Sub


    ''' <summary>
    ''' Loads the DRDocuments row whose ItemStamp matches. If no row matches, the given stamp is
    ''' kept with empty links and IsDeleted False, so a later UpdateNew inserts a row under that
    ''' same stamp.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, VesselConnectionString As String, Optional ByVal IsFromExport As Boolean = False)
        If ItemStamp <> "" Then
            _ConnectionString = VesselConnectionString
            _ItemStamp = ItemStamp
            If _ConnectionString <> "" Then
                Dim vs_ConnectionString = _ConnectionString
                Dim cn_drdocument As New SqlConnection(vs_ConnectionString)
                Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE ItemStamp=@ItemStamp", cn_drdocument)
                cm_drdocument.Parameters.AddWithValue("@ItemStamp", ItemStamp)
                Try
                    cn_drdocument.Open()
                    Dim dr_drdocument As SqlDataReader = cm_drdocument.ExecuteReader
                    If dr_drdocument.Read Then
                        ' NULL columns become empty strings or False, so the properties never hold
                        ' DBNull.
                        If dr_drdocument("DRItemItemStamp") Is DBNull.Value Then
                            _DRItemItemStamp = ""
                        Else
                            _DRItemItemStamp = dr_drdocument("DRItemItemStamp").ToString
                        End If
                        If dr_drdocument("DocumentItemStamp") Is DBNull.Value Then
                            _DocumentItemStamp = ""
                        Else
                            _DocumentItemStamp = dr_drdocument("DocumentItemStamp").ToString
                        End If

                        If dr_drdocument("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = dr_drdocument("IsDeleted")
                        End If
                    Else
                        _DRItemItemStamp = ""
                        _DocumentItemStamp = ""
                        _IsDeleted = False
                        _ConnectionString = VesselConnectionString
                    End If
                    dr_drdocument.Close()
                    cn_drdocument.Close()
                    ' Export callers pass True to skip loading the clsDocument, which leaves
                    ' Document as Nothing.
                    If Not IsFromExport Then
                        Document = New clsDocument(_DocumentItemStamp, _ConnectionString, False)
                    End If
                Catch ex As Exception
                    ' Errors are shown in a dialog and not rethrown, and the object keeps whatever
                    ' fields were set before the failure.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Closing again here is harmless when the Try already closed the connection.
                    cn_drdocument.Close()
                End Try
            End If
        Else
            ' An empty stamp starts a new record with a fresh GUID and does not touch the
            ' database. Document is not created on this path.
            _ItemStamp = System.Guid.NewGuid.ToString
            _DRItemItemStamp = ""
            _DocumentItemStamp = ""
            _IsDeleted = False
            _ConnectionString = VesselConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Calls into Document before disposing this object, so it requires Document to have been
    ''' created.
    ''' </summary>
    Public Sub DisposeMe()
        Document.DisposeMe()
        Document.Dispose()
        Dispose()
    End Sub

    ''' <summary>
    ''' Inserts this record only when no row has its ItemStamp yet. It returns the number of rows
    ''' inserted, -1 if the stamp already exists, or -4 with no connection string. After a caught
    ''' exception it returns 0, because that path reaches End Function with no Return.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim cn_drdocument As New SqlConnection(ConnectionString)
            Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE ItemStamp = @ItemStamp", cn_drdocument)
            cm_drdocument.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                cn_drdocument.Open()
                Dim dr_drdocument As SqlDataReader = cm_drdocument.ExecuteReader
                ' The reader must be closed before the same connection runs the INSERT, since a
                ' SqlConnection allows only one open reader by default.
                If Not dr_drdocument.Read Then
                    dr_drdocument.Close()
                    ' VALUES has no column list, so this relies on the table's columns being in
                    ' the same order as these four parameters.
                    cm_drdocument = New SqlCommand("INSERT INTO DRDocuments VALUES (@ItemStamp, @DRItemItemStamp, @DocumentItemStamp, @IsDeleted)", cn_drdocument)
                    cm_drdocument.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@DRItemItemStamp", _DRItemItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@DocumentItemStamp", _DocumentItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim IntX = cm_drdocument.ExecuteNonQuery
                    cn_drdocument.Close()
                    ' The log entry is written only after the insert succeeds. The edit and delete
                    ' paths pass "E" and "D" where this one passes "N".
                    Dim a_exportlogger As New clsExportLogger("_clsExDRDocument", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    a_exportlogger.UpdateNewEntry(IsFromExport)
                    Return IntX
                Else
                    dr_drdocument.Close()
                    cn_drdocument.Close()
                    Return -1
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn_drdocument.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites the two link stamps of an existing row and does not write IsDeleted. It returns the
    ''' number of rows updated, -2 if the row is missing, -4 with no connection string, or 0 after a
    ''' caught exception.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim cn_drdocument As New SqlConnection(ConnectionString)
            Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE ItemStamp=@ItemStamp", cn_drdocument)
            cm_drdocument.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                cn_drdocument.Open()
                Dim dr_drdocument As SqlDataReader = cm_drdocument.ExecuteReader
                If dr_drdocument.Read Then
                    dr_drdocument.Close()
                    ' ItemStamp is both the WHERE key and a SET target with the same value, so the
                    ' row keeps its stamp.
                    cm_drdocument = New SqlCommand("UPDATE DRDocuments SET ItemStamp=@ItemStamp, DRItemItemStamp=@DRItemItemStamp, DocumentItemStamp=@DocumentItemStamp WHERE ItemStamp=@ItemStamp", cn_drdocument)
                    cm_drdocument.Parameters.AddWithValue("@ItemStamp", ItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@DRItemItemStamp", DRItemItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@DocumentItemStamp", DocumentItemStamp)
                    Dim IntX = cm_drdocument.ExecuteNonQuery
                    cn_drdocument.Close()
                    Dim a_exportlogger As New clsExportLogger("_clsExDRDocument", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    a_exportlogger.UpdateNewEntry(IsFromExport)
                    Return IntX
                Else
                    dr_drdocument.Close()
                    cn_drdocument.Close()
                    Return -2
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn_drdocument.Close()
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes by writing IsDeleted rather than removing the row, so loaders that filter on
    ''' IsDeleted='False' stop returning it. It returns the number of rows updated, -3 if the row is
    ''' missing, -4 with no connection string, or 0 after a caught exception.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        If ConnectionString <> "" Then
            Dim cn_drdocument As New SqlConnection(ConnectionString)
            Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE ItemStamp = @ItemStamp", cn_drdocument)
            cm_drdocument.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                cn_drdocument.Open()
                Dim dr_drdocument As SqlDataReader = cm_drdocument.ExecuteReader
                If dr_drdocument.Read Then
                    dr_drdocument.Close()
                    cm_drdocument = New SqlCommand("UPDATE DRDocuments SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp", cn_drdocument)
                    ' The in-memory flag becomes True before the UPDATE runs, so it stays True
                    ' even if the write then throws.
                    _IsDeleted = True
                    cm_drdocument.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cm_drdocument.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim IntX = cm_drdocument.ExecuteNonQuery
                    cn_drdocument.Close()
                    Dim a_exportlogger As New clsExportLogger("_clsExDRDocument", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    a_exportlogger.UpdateNewEntry(IsFromExport)
                    Return IntX
                Else
                    dr_drdocument.Close()
                    cn_drdocument.Close()
                    Return -3
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                cn_drdocument.Close()
            End Try
        Else
            Return -4
        End If

    End Function

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' The flag is set even on repeat calls, and since no resources are held the outcome is the
        ' same.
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
