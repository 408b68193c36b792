' Loads drawing records from the SQL Server MADrawings table into a bindable list of clsMADrawing
' items, sorted by title. It loads either every non-deleted drawing or only those of one
' component. Both loading constructors run the same loop: open the connection, copy each row into
' a new item, record the loaded file name again in DrawingFileNameGhost, and add the item. They
' then close the reader and the connection. IsDrawing checks the database directly for a title,
' independent of what this list holds. Query errors are shown in a message box and not rethrown.
Imports System.ComponentModel
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class clsMADrawingList
    Inherits BindingList(Of clsMADrawing)
    Implements IDisposable

    ''' <summary>
    ''' Leaves the list empty without touching the database.
    ''' </summary>
    Public Sub New()

        'Get the New Table From Database

    End Sub
    ''' <summary>
    ''' An empty connection string skips loading. Rows flagged deleted are excluded by the query.
    ''' </summary>
    Public Sub New(ByVal relVesselConnectionString As String)

        'Get the New Table From Database

        If relVesselConnectionString <> "" Then
            Dim DatabaseConnection As New SqlConnection(relVesselConnectionString)
            Dim DatabaseQuery As String = "SELECT * FROM MADrawings WHERE MAD_IsDeleted='False' ORDER BY MAD_DrawingTitle ASC"
            Dim DatabaseInsertCommand As New SqlCommand(DatabaseQuery, DatabaseConnection)

            Try
                'Open Connection
                DatabaseConnection.Open()

                'Run The Script
                Dim DatabaseDataReader As SqlDataReader = DatabaseInsertCommand.ExecuteReader

                While DatabaseDataReader.Read = True
                    Dim NewListItem As New clsMADrawing(relVesselConnectionString)
                    NewListItem.ItemStamp = DatabaseDataReader("MAD_ItemStamp").ToString
                    ' IsDeleted receives the raw column value with no cast, unlike the text
                    ' fields, which go through ToString.
                    NewListItem.IsDeleted = DatabaseDataReader("MAD_IsDeleted")
                    NewListItem.DrawingTitle = DatabaseDataReader("MAD_DrawingTitle").ToString
                    NewListItem.ComponentItemStamp = DatabaseDataReader("MAD_ComponentItemStamp").ToString
                    NewListItem.DrawingDescription = DatabaseDataReader("MAD_DrawingDescription").ToString
                    NewListItem.DrawingFileName = DatabaseDataReader("MAD_DrawingFileName").ToString

                    ' DrawingFileNameGhost is set from the value just read, so right after loading
                    ' both properties hold the same file name.
                    NewListItem.DrawingFileNameGhost = NewListItem.DrawingFileName

                    Me.Add(NewListItem)
                End While

                'Close Connection
                DatabaseDataReader.Close()
                ' The reader is closed before its connection. On failure the Catch closes the
                ' connection instead.
                DatabaseConnection.Close()
            Catch ex As Exception
                'Errors
                DatabaseConnection.Close()
                ' Because the exception is swallowed, a caller cannot tell a failed load from an
                ' empty one except by the message box.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMADrawingList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Loads the same way as the one-argument constructor, but only drawings whose
    ''' MAD_ComponentItemStamp equals the given stamp. A stamp with no drawings gives an empty list.
    ''' </summary>
    Public Sub New(ByVal ComponentItemStamp As String, ByVal relVesselConnectionString As String)

        'Get the New Table From Database
        If relVesselConnectionString <> "" Then
            Dim DatabaseConnection As New SqlConnection(relVesselConnectionString)
            Dim DatabaseQuery As String = "SELECT * FROM MADrawings WHERE MAD_ComponentItemStamp=@MAD_ComponentItemStamp AND MAD_IsDeleted='False' ORDER BY MAD_DrawingTitle ASC"
            Dim DatabaseInsertCommand As New SqlCommand(DatabaseQuery, DatabaseConnection)
            ' Passing the stamp as a parameter keeps its text out of the SQL string.
            DatabaseInsertCommand.Parameters.AddWithValue("@MAD_ComponentItemStamp", ComponentItemStamp)
            Try
                'Open Connection
                DatabaseConnection.Open()

                'Run The Script
                Dim DatabaseDataReader As SqlDataReader = DatabaseInsertCommand.ExecuteReader

                While DatabaseDataReader.Read = True
                    Dim NewListItem As New clsMADrawing(relVesselConnectionString)
                    NewListItem.ItemStamp = DatabaseDataReader("MAD_ItemStamp").ToString
                    NewListItem.IsDeleted = DatabaseDataReader("MAD_IsDeleted")
                    NewListItem.DrawingTitle = DatabaseDataReader("MAD_DrawingTitle").ToString
                    NewListItem.ComponentItemStamp = DatabaseDataReader("MAD_ComponentItemStamp").ToString
                    NewListItem.DrawingDescription = DatabaseDataReader("MAD_DrawingDescription").ToString
                    NewListItem.DrawingFileName = DatabaseDataReader("MAD_DrawingFileName").ToString

                    NewListItem.DrawingFileNameGhost = NewListItem.DrawingFileName

                    Me.Add(NewListItem)
                End While

                'Close Connection
                DatabaseDataReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                'Errors
                DatabaseConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMADrawingList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Asks the database, not this list, whether a drawing that is not deleted has exactly this
    ''' title. An empty connection string, no match, or any error gives False. An error is shown in
    ''' a message box after the connection is closed.
    ''' </summary>
    Public Function IsDrawing(ByVal DrawingName As String, ByVal relVesselConnectionString As String) As Boolean
        Dim DatabaseConnectionString As String = relVesselConnectionString
        Dim IsCrewMember As Boolean = False
        If DatabaseConnectionString <> "" Then
            Dim DatabaseConnection As New SqlConnection(DatabaseConnectionString)
            ' Whether the title comparison ignores case depends on the database collation, not on
            ' this code.
            Dim DatabaseQuery As String = "SELECT * FROM MADrawings WHERE MAD_DrawingTitle=@MAD_DrawingTitle AND MAD_IsDeleted='False'"
            Dim DatabaseInsertCommand As New SqlCommand(DatabaseQuery, DatabaseConnection)
            DatabaseInsertCommand.Parameters.AddWithValue("@MAD_DrawingTitle", DrawingName)
            Try
                'Open Connection
                DatabaseConnection.Open()

                'Run The Script
                Dim DatabaseDataReader As SqlDataReader = DatabaseInsertCommand.ExecuteReader
                ' Every matching row is read only to set the flag, so one match or many both give
                ' True.
                While DatabaseDataReader.Read = True
                    IsCrewMember = True
                End While

                'Close Connection
                DatabaseDataReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                'Errors
                DatabaseConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMADrawingList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        Return IsCrewMember

    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Nothing is released; the method only records that Dispose ran, whatever the argument.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
