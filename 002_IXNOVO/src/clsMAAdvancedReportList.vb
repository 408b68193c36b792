' Loads the non-deleted rows of the MAAdvancedReports table into a bindable list of
' clsMAAdvancedReport objects, ordered by title, and checks whether a live report with a given
' title exists. Both constructors run the same read loop and differ only in their WHERE clause.
' Each row becomes a report object: its fields are copied from the reader, it is marked as not
' new, and then GetHaveTrends is called on it. Every query opens and closes its own connection,
' built from the connection string passed in.
Imports System.ComponentModel

Public Class clsMAAdvancedReportList
    Inherits BindingList(Of clsMAAdvancedReport)
    Implements IDisposable

    ''' <summary>
    ''' An empty connection string skips the query and leaves the list empty. Rows are added in the
    ''' order the query returns them, so the list is sorted ascending by MAD_AdvancedReportTitle.
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAdvancedReports WHERE MAD_IsDeleted='False' ORDER BY MAD_AdvancedReportTitle ASC"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    ' Each object is built with the same connection string, and then its fields
                    ' are overwritten from the current row.
                    Dim clsAdvancedReport As clsMAAdvancedReport = New clsMAAdvancedReport(DatabaseConnectionString)

                    clsAdvancedReport.ItemStamp = sqlReader("MAD_ItemStamp").ToString()
                    ' CBool throws on a NULL MAD_IsDeleted, so the catch below then runs and the
                    ' list keeps only the rows added before that row.
                    clsAdvancedReport.IsDeleted = CBool(sqlReader("MAD_IsDeleted"))
                    ' Marks the object as loaded from the database rather than created in memory.
                    clsAdvancedReport.IsNew = False
                    clsAdvancedReport.AdvancedReportTitle = sqlReader("MAD_AdvancedReportTitle").ToString()
                    clsAdvancedReport.AdvancedReportFile = sqlReader("MAD_AdvancedReportFile").ToString()
                    clsAdvancedReport.AdvancedReportDescription = sqlReader("MAD_AdvancedReportDescription").ToString()
                    clsAdvancedReport.AdvancedReportType = sqlReader("MAD_AdvancedReportType").ToString()
                    clsAdvancedReport.AdvancedReportXml = sqlReader("MAD_AdvancedReportXml").ToString()
                    ' Runs once per row, after every field above has been assigned from that row.
                    clsAdvancedReport.GetHaveTrends()

                    Me.Add(clsAdvancedReport)
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()

                ' Errors are shown in a DevExpress message box rather than rethrown, so the caller
                ' receives a partly filled or empty list with no exception.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportList_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same load as the first constructor, but restricted to rows whose MAD_AdvancedReportType is
    ''' the literal 'File'.
    ''' </summary>
    Public Sub New(FileTypeOnly As Boolean, DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportType='File' AND MAD_IsDeleted='False' ORDER BY MAD_AdvancedReportTitle ASC"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    Dim clsAdvancedReport As clsMAAdvancedReport = New clsMAAdvancedReport(DatabaseConnectionString)

                    clsAdvancedReport.ItemStamp = sqlReader("MAD_ItemStamp").ToString()
                    clsAdvancedReport.IsDeleted = CBool(sqlReader("MAD_IsDeleted"))
                    clsAdvancedReport.IsNew = False
                    clsAdvancedReport.AdvancedReportTitle = sqlReader("MAD_AdvancedReportTitle").ToString()
                    clsAdvancedReport.AdvancedReportFile = sqlReader("MAD_AdvancedReportFile").ToString()
                    clsAdvancedReport.AdvancedReportDescription = sqlReader("MAD_AdvancedReportDescription").ToString()
                    clsAdvancedReport.AdvancedReportType = sqlReader("MAD_AdvancedReportType").ToString()
                    clsAdvancedReport.AdvancedReportXml = sqlReader("MAD_AdvancedReportXml").ToString()
                    clsAdvancedReport.GetHaveTrends()

                    Me.Add(clsAdvancedReport)
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReportList_New", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True when at least one row has exactly this title and is not soft-deleted. The
    ''' connection string comes from the argument, not from the list. An empty string, no match or
    ''' any database error all give False, and errors show no message.
    ''' </summary>
    Public Function IsAdvancedReport(AdvancedReportName As String, DatabaseConnectionString As String) As Boolean
        Dim RelDatabaseConnectionString As String = DatabaseConnectionString
        Dim IsAdvancedReportReturn As Boolean = False

        If RelDatabaseConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(RelDatabaseConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle AND MAD_IsDeleted='False'"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAD_AdvancedReportTitle", AdvancedReportName)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    ' Every matching row sets the same flag, so two rows with this title give the
                    ' same result as one.
                    IsAdvancedReportReturn = True
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()
            End Try
        End If

        Return IsAdvancedReportReturn
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Records that Dispose has already run.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Neither branch holds cleanup code, so the only effect of a call is setting the flag
        ' below.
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
        ' Tells the runtime not to call a finalizer for this object once Dispose has run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
