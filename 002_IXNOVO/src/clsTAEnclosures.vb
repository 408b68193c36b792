' Loads every non-deleted enclosure of one task into a collection keyed by ItemStamp. The
' constructor queries TAEnclosures for the task's rows, then builds each entry through
' clsTAEnclosure's loading constructor. That constructor reads the row again and resolves the
' owner's position on its own connections. DisposeMe disposes the entries and drops the
' collection.
Imports Newtonsoft.Json
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Public Class clsTAEnclosures : Implements IDisposable

    ''' <summary>
    ''' Keyed by ItemStamp. As a SortedList it enumerates in stamp order, not in the Title order the
    ''' query returns, and a repeated stamp throws on Add.
    ''' </summary>
    Public TAEnclosersCollection As SortedList(Of String, clsTAEnclosure)

#Region "PropertiesDefinitions"
    Public Property ConnectionString As String
    Public Property VesselsConnectionString As String
#End Region

#Region "PropertiesOperations"
    ''' <summary>
    ''' Gives an empty collection and stores the connection strings without any query.
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String, VesselsDatabaseConnectionString As String)
        TAEnclosersCollection = New SortedList(Of String, clsTAEnclosure)
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsDatabaseConnectionString
    End Sub

    Public Sub New(TaskNumber As String, OpenerPosition As String, DatabaseConnectionString As String, VesselsDatabaseConnectionString As String)
        TAEnclosersCollection = New SortedList(Of String, clsTAEnclosure)

        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsDatabaseConnectionString

        ' Without a connection string the collection stays empty.
        If _ConnectionString <> "" Then
            Dim MyConnection As SqlConnection = New SqlConnection(_ConnectionString)
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim MySQL As String

            ' SQL Server converts 'False' to the bit value 0, so rows marked deleted are skipped.
            MySQL = "SELECT * FROM TAEnclosures WHERE TaskNumber=@TaskNumber AND IsDeleted='False' ORDER BY Title ASC"
            MyCommand = New SqlCommand(MySQL, MyConnection)
            MyCommand.Parameters.AddWithValue("@TaskNumber", TaskNumber)

            Try
                MyConnection.Open()
                MyReader = MyCommand.ExecuteReader()

                If MyReader.Read Then
                    ' Each entry runs its own queries on new connections while this reader stays
                    ' open, so n enclosures cost one list query plus up to two per entry.
                    TAEnclosersCollection.Add(MyReader("ItemStamp").ToString, New clsTAEnclosure(MyReader("ItemStamp").ToString, OpenerPosition, _ConnectionString, _VesselsConnectionString))

                    Do While MyReader.Read
                        TAEnclosersCollection.Add(MyReader("ItemStamp").ToString, New clsTAEnclosure(MyReader("ItemStamp").ToString, OpenerPosition, _ConnectionString, _VesselsConnectionString))
                    Loop

                End If
                MyReader.Close()
                MyConnection.Close()

            Catch ex As Exception
                ' An error, such as a duplicate stamp on Add, shows the message and keeps the
                ' entries added before it.
                MyConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Disposes entries from last to first, then sets the collection to Nothing, so this must be
    ''' the last call made on the object.
    ''' </summary>
    Public Sub DisposeMe()
        For i = TAEnclosersCollection.Count - 1 To 0 Step -1
            TAEnclosersCollection.ElementAt(i).Value.Dispose()
        Next
        TAEnclosersCollection = Nothing
        Me.Dispose()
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
