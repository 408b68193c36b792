' Loads from SQL Server the non-deleted MAAdvancedReportsData rows that belong to one log report
' into a bindable list, sorted by control name. It can also find an item's position by control
' name. The constructor runs a parameterized query and maps each row to a clsMAAdvancedReportsData
' item marked as not new. Any error is shown in a message box instead of being thrown.
' GetDataIndex works only on the loaded items.
Imports System.ComponentModel
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class clsMAAdvancedReportsDataList
    Inherits BindingList(Of clsMAAdvancedReportsData)
    Implements IDisposable

    ''' <summary>
    ''' Holds the connection string given to the constructor, even when it is empty.
    ''' </summary>
    Dim ConnectionString As String = ""
    Public Sub New(ByVal LogReportItemStamp As String, ByVal DatabaseConnectionString As String)

        'Get the New Table From Database

        ConnectionString = DatabaseConnectionString

        ' With an empty connection string nothing is queried and the list stays empty.
        If DatabaseConnectionString <> "" Then
            Dim DatabaseConnection As New SqlConnection(DatabaseConnectionString)
            Dim DatabaseQuery As String = "SELECT * FROM MAAdvancedReportsData WHERE ARD_IsDeleted='False' AND ARD_LogReportItemStamp=@ARD_LogReportItemStamp ORDER BY ARD_ControlName ASC"
            Dim DatabaseInsertCommand As New SqlCommand(DatabaseQuery, DatabaseConnection)
            ' The report stamp is bound as a parameter, so its text is not spliced into the SQL.
            DatabaseInsertCommand.Parameters.AddWithValue("@ARD_LogReportItemStamp", LogReportItemStamp)
            Try
                'Open Connection
                DatabaseConnection.Open()

                'Run The Script
                Dim DatabaseDataReader As SqlDataReader = DatabaseInsertCommand.ExecuteReader

                While DatabaseDataReader.Read = True
                    Dim NewListItem As New clsMAAdvancedReportsData(DatabaseConnectionString)
                    NewListItem.ItemStamp = DatabaseDataReader("ARD_ItemStamp").ToString
                    NewListItem.IsDeleted = DatabaseDataReader("ARD_IsDeleted")
                    NewListItem.LogReportItemStamp = DatabaseDataReader("ARD_LogReportItemStamp").ToString
                    NewListItem.ControlName = DatabaseDataReader("ARD_ControlName").ToString
                    NewListItem.DataType = DatabaseDataReader("ARD_DataType").ToString
                    NewListItem.ARBit = CType(DatabaseDataReader("ARD_Bit"), Boolean)
                    ' A NULL in any of the cast columns, Bit through Date, throws. The Catch
                    ' reports it, and the list keeps the rows read before it.
                    NewListItem.ARInteger = CType(DatabaseDataReader("ARD_Integer"), Integer)
                    NewListItem.ARSingle = CType(DatabaseDataReader("ARD_Single"), Single)
                    NewListItem.ARDouble = CType(DatabaseDataReader("ARD_Double"), Double)
                    NewListItem.ARString = DatabaseDataReader("ARD_String").ToString
                    NewListItem.ARDate = CType(DatabaseDataReader("ARD_Date"), Date)
                    NewListItem.Comments = DatabaseDataReader("ARD_Comments").ToString
                    NewListItem.IsNew = False
                    Me.Add(NewListItem)

                End While

                'Close Connection
                DatabaseDataReader.Close()
                DatabaseConnection.Close()
            Catch ex As Exception
                'Errors
                DatabaseConnection.Close()
                ' The error is not rethrown, so the caller sees a failed load as a shorter or
                ' empty list.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportsDataList_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Scans the whole list without stopping, so with duplicate control names the last match wins.
    ''' For names A, B, A, a search for A returns 2. No match, or an empty list, returns -1.
    ''' </summary>
    Public Function GetDataIndex(ByVal ControlName As String) As Integer
        Dim intReturned As Integer = -1
        For i = 0 To Me.Count - 1
            If Me(i).ControlName = ControlName Then
                intReturned = i
            End If
        Next
        Return intReturned
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that Dispose ran; nothing is released.
        If Not Me.disposedValue Then
            Me.disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
