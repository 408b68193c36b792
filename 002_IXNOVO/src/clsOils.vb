''' <summary>
''' Loads every Oils row whose IsDeleted is 'False' into OilsCollection, keyed by ItemStamp,
''' building one clsOil per row with the shared connection string. The work happens in the
''' constructor: an empty connection string loads nothing, and a query error is shown in a message
''' box instead of being thrown. A repeated ItemStamp makes SortedList.Add throw, which ends the
''' load early with the rows read so far. DisposeMe disposes each clsOil and then releases the
''' collection itself.
''' </summary>
Public Class clsOils
    Implements IDisposable
    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Public OilsCollection As New SortedList(Of String, clsOil)
    Public Sub New(VesselConnectionString As String)
        _ConnectionString = VesselConnectionString


        If _ConnectionString <> "" Then
            Dim strConnectionString As String = _ConnectionString
            Dim conn As New SqlClient.SqlConnection(strConnectionString)
            Dim sql As String = "SELECT * FROM Oils WHERE IsDeleted='False'"
            Dim cmd As New SqlClient.SqlCommand(sql, conn)

            Try
                conn.Open()
                Dim reader = cmd.ExecuteReader
                If reader.Read Then
                    OilsCollection.Add(reader("ItemStamp").ToString, New clsOil(reader("ItemStamp").ToString, _ConnectionString, False))
                    While reader.Read
                        OilsCollection.Add(reader("ItemStamp").ToString, New clsOil(reader("ItemStamp").ToString, _ConnectionString, False))
                    End While
                End If
                reader.Close()
                conn.Close()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Disposing the connection also closes it, so it is released even when the Try
                ' block failed before its Close call.
                conn.Dispose()
            End Try
        End If

    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' After this runs OilsCollection is Nothing, so the instance cannot be read again, and a
    ''' second call to DisposeMe meets Nothing.
    ''' </summary>
    Public Sub DisposeMe()
        For indx = OilsCollection.Count - 1 To 0 Step -1
            OilsCollection.ElementAt(indx).Value.Dispose()
        Next
        OilsCollection = Nothing
        Me.Dispose()
    End Sub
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
