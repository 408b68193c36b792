' Collects the non-deleted DRDocuments rows for one DR item into DRDocumentsCollection, keyed and
' sorted by each row's ItemStamp. The constructor and Load run the same query but build the items
' differently. The constructor reloads each row through clsDRDocument's load-by-stamp constructor,
' while Load creates new link objects from the row's two stamps. DisposeMe tears down every item
' and then the collection itself.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.ViewInfo
Imports DevExpress.XtraEditors
Public Class clsDRDocuments
    Implements IDisposable
#Region "Attributes"

    Private _ConnectionString As String
    Private _DRItemItemStamp As String

#End Region

#Region "Properties"

    Public Property DRItemItemStamp As String
        Get
            Return _DRItemItemStamp
        End Get
        Set(value As String)
            _DRItemItemStamp = value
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
    ''' Add throws on a repeated key, which ends loading in the Catch while keeping the items
    ''' already added.
    ''' </summary>
    Public DRDocumentsCollection As New SortedList(Of String, clsDRDocument)

#End Region

#Region "Methods"

    ''' <summary>
    ''' Each row's clsDRDocument opens a second connection and loads its clsDocument while this
    ''' reader is still open, so loading costs one extra query per row plus the document loads.
    ''' </summary>
    Public Sub New(ByVal DRItemItemStamp As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        _DRItemItemStamp = DRItemItemStamp
        DRDocumentsCollection.Clear()
        If _ConnectionString <> "" Then
            Dim vs_ConnectionString = _ConnectionString
            Dim cn_drdocument As New SqlConnection(vs_ConnectionString)
            Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE DRItemItemStamp=@DRItemItemStamp AND IsDeleted='False'", cn_drdocument)
            cm_drdocument.Parameters.AddWithValue("@DRItemItemStamp", DRItemItemStamp)
            Dim dr_drdocument As SqlDataReader = Nothing
            Try
                cn_drdocument.Open()
                dr_drdocument = cm_drdocument.ExecuteReader
                ' The first Read followed by the loop adds every row exactly once, and zero rows
                ' leave the collection empty.
                If dr_drdocument.Read Then
                    DRDocumentsCollection.Add(dr_drdocument("ItemStamp").ToString, New clsDRDocument(dr_drdocument("ItemStamp").ToString, _ConnectionString, False))
                    Do While dr_drdocument.Read
                        DRDocumentsCollection.Add(dr_drdocument("ItemStamp").ToString, New clsDRDocument(dr_drdocument("ItemStamp").ToString, _ConnectionString, False))
                    Loop
                End If
                dr_drdocument.Close()
                cn_drdocument.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Closing the reader and connection again here is harmless when the Try already
                ' closed them.
                If dr_drdocument IsNot Nothing Then dr_drdocument.Close()
                cn_drdocument.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the constructor, each item here gets a newly generated GUID as its own ItemStamp,
    ''' while the collection key is the stored row stamp. Each item's IsDeleted starts False, and
    ''' the DRItemItemStamp property of this object is not changed.
    ''' </summary>
    Public Sub Load(ByVal DRItemItemStamp As String, VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        DRDocumentsCollection.Clear()
        If _ConnectionString <> "" Then
            Dim vs_ConnectionString = _ConnectionString
            Dim cn_drdocument As New SqlConnection(vs_ConnectionString)
            Dim cm_drdocument As New SqlCommand("SELECT * FROM DRDocuments WHERE DRItemItemStamp=@DRItemItemStamp AND IsDeleted='False'", cn_drdocument)
            cm_drdocument.Parameters.AddWithValue("@DRItemItemStamp", DRItemItemStamp)
            Dim dr_drdocument As SqlDataReader = Nothing
            Try
                cn_drdocument.Open()
                dr_drdocument = cm_drdocument.ExecuteReader
                If dr_drdocument.Read Then
                    DRDocumentsCollection.Add(dr_drdocument("ItemStamp").ToString, New clsDRDocument(dr_drdocument("DRItemItemStamp").ToString, dr_drdocument("DocumentItemStamp").ToString, _ConnectionString))
                    Do While dr_drdocument.Read
                        DRDocumentsCollection.Add(dr_drdocument("ItemStamp").ToString, New clsDRDocument(dr_drdocument("DRItemItemStamp").ToString, dr_drdocument("DocumentItemStamp").ToString, _ConnectionString))
                    Loop
                End If
                dr_drdocument.Close()
                cn_drdocument.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If dr_drdocument IsNot Nothing Then dr_drdocument.Close()
                cn_drdocument.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Walks the items from last to first and calls DisposeMe on each, then drops the collection.
    ''' After this, Load and DRDocumentsCollection cannot be used on this object.
    ''' </summary>
    Public Sub DisposeMe()
        For vloop = DRDocumentsCollection.Count - 1 To 0 Step -1
            DRDocumentsCollection.ElementAt(vloop).Value.DisposeMe()
        Next
        DRDocumentsCollection = Nothing
        Dispose()
    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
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
