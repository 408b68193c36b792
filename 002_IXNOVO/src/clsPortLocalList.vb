' Loads the Ports table as a BindingList of clsPortLocal, sorted by port name, so it can be bound
' to UI controls. It also offers an in-memory prefix lookup and a bulk delete that calls each
' item's UpdateDelete.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsPortLocalList
    Inherits BindingList(Of clsPortLocal)
    Implements System.IDisposable

    Sub New(ByVal nConnectionString As String)
        Dim TSSSQL As String = ""

        If nConnectionString <> "" Then
            Dim ZALVINIAConnection As New SqlConnection(nConnectionString)
            ' Only stamp and name are fetched; the name is used just for sorting, and each full
            ' row is loaded again by the clsPortLocal constructor.
            TSSSQL = "SELECT PRT_ItemStamp, PRT_PortName FROM Ports ORDER BY PRT_PortName ASC"
            Dim TSSSQLCommand As New SqlCommand(TSSSQL, ZALVINIAConnection)
            Try
                ZALVINIAConnection.Open()
                Dim TSSSQLDataReader As SqlDataReader
                TSSSQLDataReader = TSSSQLCommand.ExecuteReader
                While TSSSQLDataReader.Read
                    If TSSSQLDataReader("PRT_ItemStamp") IsNot DBNull.Value Then
                        ' Each constructor opens a second connection and runs its own query while
                        ' this reader is still open, so n ports cost n+1 queries; rows with a NULL
                        ' stamp are skipped.
                        Me.Add(New clsPortLocal(TSSSQLDataReader("PRT_ItemStamp").ToString, nConnectionString, False))
                    End If
                End While
                TSSSQLDataReader.Close()
                ZALVINIAConnection.Close()
            Catch ex As Exception
                ' Items added before the failure stay in the list.
                ZALVINIAConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsPortLocalList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Linear scan of the loaded items only, with no database query; it returns True on the first
    ''' item whose prefix equals the argument.
    ''' </summary>
    Public Function IsPortInList(PortPrefixLocal As String, nConnectionString As String) As Boolean

        Dim Result As Boolean = False
        Dim i As Integer = 0

        For i = 0 To Me.Count - 1
            If Me(i).PortPrefixLocal = PortPrefixLocal Then
                Result = True
                Exit For
            End If
        Next

        Return Result

    End Function

    ''' <summary>
    ''' Calls UpdateDelete on every loaded item but leaves the items in the list. It returns the
    ''' count when every delete reported 1 and -1 otherwise; an empty list returns 0.
    ''' </summary>
    Public Function DeleteAll() As Integer

        Dim RecCount As Integer = Me.Count
        Dim RecDeleted As Integer = 0
        Dim i As Integer = 0
        Dim result As Integer = 0

        For i = 0 To Me.Count - 1
            result = Me(i).UpdateDelete
            If result = 1 Then       '1 - Delete
                RecDeleted = RecDeleted + result
            End If
        Next

        ' For example, with 3 items where one returns -3, RecDeleted is 2, which differs from 3,
        ' so the result is -1 even though two rows were deleted.
        If RecDeleted = RecCount Then
            Return RecDeleted
        Else
            Return -1
        End If

    End Function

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
