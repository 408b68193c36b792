' Builds an in-memory set of every cargo not marked deleted, keyed by ItemStamp. The constructor
' reads the keys and passes each one to the loading clsCargo constructor, which fetches that row
' again over its own connection. DisposeMe then disposes every cargo and drops the set.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Public Class clsCargoes
    Implements IDisposable
    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' SortedList orders entries by the ItemStamp string, not by cargo name. A duplicate key
    ''' throws, and the catch then stops loading at that row.
    ''' </summary>
    Public CargoesCollection As SortedList(Of String, clsCargo) = New SortedList(Of String, clsCargo)
    Public Sub New(VesselConnectionString As String)
        _ConnectionString = VesselConnectionString
        If _ConnectionString <> "" Then
            Dim ConnStr As String = _ConnectionString
            Dim Conn As SqlConnection = New SqlConnection(ConnStr)

            ' SQL Server converts the string 'False' to bit 0, so this selects non-deleted rows;
            ' rows whose IsDeleted is NULL are also left out.
            Dim SQLStr As String = "SELECT * FROM Cargoes WHERE IsDeleted='False'"
            Dim Cmd As SqlCommand = New SqlCommand(SQLStr, Conn)
            Try
                Conn.Open()
                Dim rdr As SqlDataReader = Cmd.ExecuteReader()
                If rdr.Read Then
                    ' Each new cargo opens a second connection while this reader is still open,
                    ' adding one query per row.
                    CargoesCollection.Add(rdr.Item("ItemStamp").ToString, New clsCargo(rdr.Item("ItemStamp").ToString, _ConnectionString))
                    Do While rdr.Read
                        CargoesCollection.Add(rdr.Item("ItemStamp").ToString, New clsCargo(rdr.Item("ItemStamp").ToString, _ConnectionString))
                    Loop
                End If
                rdr.Close()
                Conn.Close()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Conn.Close()
            End Try
        End If
    End Sub
    Public Sub DisposeMe()
        ' Afterwards CargoesCollection is Nothing, so this instance cannot be used to reach any
        ' cargo again.
        For i As Integer = CargoesCollection.Count - 1 To 0 Step -1
            CargoesCollection.ElementAt(i).Value.Dispose()
        Next
        CargoesCollection = Nothing
        Me.Dispose()
    End Sub
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    ''' <summary>
    ''' Dispose
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
    Private disposedValue As Boolean = False        ' To detect redundant calls
End Class
