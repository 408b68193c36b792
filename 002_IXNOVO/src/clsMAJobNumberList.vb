' Loads job numbers from active, non-deleted MAJobs rows as plain strings into a bindable list, in
' ascending job-number order. On a load error it shows a message box and keeps the entries read so
' far, and Dispose only sets a flag.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Public Class clsMAJobNumberList : Inherits BindingList(Of String) : Implements IDisposable

#Region "Parameters"

    Private disposedValue As Boolean 'disposedValue will always start with the value False

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Both connection strings must be non-empty for anything to load, although only
    ''' DatabaseConnectionString is used to connect. If either one is empty, the list stays empty.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        If DatabaseConnectionString <> "" And VesselsConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(DatabaseConnectionString)
            Dim SQLQuery As String = "SELECT MAJ_JobNumber FROM MAJobs WHERE MAJ_IsDeleted='False' AND MAJ_IsActive='True' ORDER BY MAJ_JobNumber ASC"
            Dim SQLCommand As New SqlCommand(SQLQuery, SQLConnection)
            Dim SQLReader As SqlDataReader
            Try
                SQLConnection.Open()
                SQLReader = SQLCommand.ExecuteReader
                While SQLReader.Read
                    ' A NULL job number is added as an empty string entry.
                    Me.Add(SQLReader.Item("MAJ_JobNumber").ToString) 'add MAJ (JobNumber)
                End While
                SQLReader.Close()
                SQLConnection.Close()
            Catch ex As Exception
                SQLConnection.Close()
                ' The error is shown rather than rethrown, so the caller gets a list cut off at
                ' the failing row.
                XtraMessageBox.Show(ex.Message.ToString, "clsMAJobNumberList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

#End Region

#Region "IDisposable Support"

    ''' <summary>
    ''' Nothing is released here; the flag only records that Dispose ran.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode in Dispose(ByVal disposing As Boolean) weiter oben ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
