' Loads every Economizer row into a bindable list ordered by ECO_Count, lowest first. Only stamps
' are read here. Each row becomes a clsECODataMatrixItem through its stamp constructor, which
' queries that row again on its own connection.
Imports System.ComponentModel

Public Class clsECODataMatrixItemList
    Inherits BindingList(Of clsECODataMatrixItem)
    Implements IDisposable

    Sub New()

    End Sub

    ''' <summary>
    ''' Rows with a NULL stamp are skipped. Any error is dropped silently, so the list keeps the
    ''' items added before the failure and reports nothing.
    ''' </summary>
    Sub New(ByVal nConnectionString As String)
        Dim CommentoSQL As String = ""

        If nConnectionString <> "" Then
            Dim connection As New SqlClient.SqlConnection(nConnectionString)
            CommentoSQL = "SELECT ECO_ItemStamp, ECO_Count FROM Economizer ORDER BY ECO_Count ASC"
            Dim command As New SqlClient.SqlCommand(CommentoSQL, connection)
            '
            Try
                connection.Open()
                Dim DTRead As SqlClient.SqlDataReader = command.ExecuteReader
                While DTRead.Read
                    If DTRead("ECO_ItemStamp") IsNot DBNull.Value Then
                        ' The item constructor opens a second connection while this reader is
                        ' still open. Loading N rows costs N+1 queries.
                        Me.Add(New clsECODataMatrixItem(DTRead("ECO_ItemStamp").ToString, nConnectionString))
                    End If
                End While
                DTRead.Close()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try
        End If

    End Sub


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
