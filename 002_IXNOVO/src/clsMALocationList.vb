' Loads the locations not marked deleted from the MALocations table into a bindable list sorted by
' title, and checks whether a title is already used by such a location. Each method opens its own
' connection from the given connection string, reads the rows and closes the connection, whether
' the read succeeds or fails. Errors are shown in a message box and are not passed to the caller.
' An empty connection string skips the database entirely. Dispose only records that it ran.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Public Class clsMALocationList
    Inherits System.ComponentModel.BindingList(Of clsMALocation)
    Implements IDisposable
    ''' <summary>
    ''' An empty connection string leaves the list empty. If reading fails partway, the rows already
    ''' added stay in the list and the constructor still returns normally after the message box.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim Query As String = "SELECT * FROM MALocations WHERE MAL_IsDeleted='False' ORDER BY MAL_LocationTitle ASC"
            Dim Command As New SqlCommand(Query, Connection)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                While Reader.Read()
                    ' Each item gets the same connection string as the list, so it can work with
                    ' the same database on its own.
                    Dim aItem As New clsMALocation(DatabaseConnectionString)
                    aItem.ItemStamp = Reader.Item("MAL_ItemStamp").ToString
                    ' The raw column value is assigned without ToString. The query keeps only rows
                    ' whose MAL_IsDeleted equals 'False', so every loaded item comes from such a
                    ' row.
                    aItem.IsDeleted = Reader.Item("MAL_IsDeleted")
                    aItem.LocationTitle = Reader.Item("MAL_LocationTitle").ToString
                    aItem.GeneralDepartment = Reader.Item("MAL_GeneralDepartment").ToString
                    aItem.LocationIncharged = Reader.Item("MAL_LocationIncharged").ToString
                    aItem.LocationDescription = Reader.Item("MAL_LocationDescription").ToString
                    Me.Add(aItem)
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALocationList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as the database finds at least one non-deleted row whose title equals
    ''' LocationName, using the database's own comparison rules. It returns False for an empty
    ''' connection string, and also after a failure.
    ''' </summary>
    Public Function IsLocation(ByVal LocationName As String, ByVal DatabaseConnectionString As String) As Boolean
        Dim DatabaseString As String = DatabaseConnectionString
        Dim Exist As Boolean = False
        If DatabaseString <> "" Then
            Dim Connection As New SqlConnection(DatabaseString)
            Dim Query As String = "SELECT * FROM MALocations WHERE MAL_LocationTitle=@MAL_LocationTitle AND MAL_IsDeleted='False'"
            Dim Command As New SqlCommand(Query, Connection)
            Command.Parameters.AddWithValue("@MAL_LocationTitle", LocationName)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()
                ' Any number of matching rows gives the same result. For example, two rows with
                ' the same title still yield True.
                While Reader.Read()
                    Exist = True
                End While
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                ' A failure is shown in a message box, so a failed check is not taken silently as
                ' an unused title.
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString(), "clsMALocationList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return Exist
    End Function
#Region "Dispose Code"
    ' Flag to detect redundant calls when disposing.
    Private disposedValue As Boolean = False
    ' This new code is added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
