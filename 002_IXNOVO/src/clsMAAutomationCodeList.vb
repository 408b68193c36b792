' Loads the non-deleted rows of MAAutomationCodes into a bindable list of clsMAAutomationCode
' objects, ordered ascending by code, and checks whether a live code exists. The constructor opens
' one connection, builds an object for each row and copies the columns into it. The connection
' string is stored on each item, so the item's own load and update methods reach the same
' database.
Imports System.ComponentModel

Public Class clsMAAutomationCodeList
    Inherits BindingList(Of clsMAAutomationCode)
    Implements IDisposable

    ''' <summary>
    ''' An empty connection string skips the query and leaves the list empty. A database error shows
    ''' a message box and keeps the rows already added.
    ''' </summary>
    Public Sub New(VesselsConnectionString As String)
        If VesselsConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(VesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_IsDeleted='False' ORDER BY MAN_AutomationCode ASC"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    ' The constructor gives the item a new GUID stamp, which the next line
                    ' replaces with the row's stamp.
                    Dim clsAutomationCode As clsMAAutomationCode = New clsMAAutomationCode(VesselsConnectionString)

                    clsAutomationCode.ItemStamp = sqlReader("MAN_ItemStamp").ToString()
                    ' This cast has no DBNull check, unlike clsMAAutomationCode's loader, so a
                    ' NULL MAN_IsDeleted throws and ends the load at that row.
                    clsAutomationCode.IsDeleted = CBool(sqlReader("MAN_IsDeleted"))
                    clsAutomationCode.AutomationCode = sqlReader("MAN_AutomationCode").ToString()
                    clsAutomationCode.AutomationCodeDescription = sqlReader("MAN_AutomationCodeDescription").ToString()
                    clsAutomationCode.VesselsConnectionString = VesselsConnectionString

                    Me.Add(clsAutomationCode)
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAutomationCodeList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same check as clsMAAutomationCode.IsAutomationCode: True if any non-deleted row has exactly
    ''' this code. An empty string, no match or a database error give False, with no message shown.
    ''' </summary>
    Public Function IsAutomationCode(AutomationCodeName As String, VesselsConnectionString As String) As Boolean
        Dim RelVesselsConnectionString As String = VesselsConnectionString
        Dim IsAutomationCodeReturn As Boolean = False

        If RelVesselsConnectionString <> "" Then
            Dim clsConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(RelVesselsConnectionString)
            Dim sqlQuery As String = "SELECT * FROM MAAutomationCodes WHERE MAN_AutomationCode=@MAN_AutomationCode AND MAN_IsDeleted='False'"
            Dim clsCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(sqlQuery, clsConnection)

            clsCommand.Parameters.AddWithValue("@MAN_AutomationCode", AutomationCodeName)

            Try
                clsConnection.Open()

                Dim sqlReader As SqlClient.SqlDataReader = clsCommand.ExecuteReader()
                While sqlReader.Read
                    IsAutomationCodeReturn = True
                End While
                sqlReader.Close()
                clsConnection.Close()
            Catch ex As System.Exception
                clsConnection.Close()
            End Try
        End If

        Return IsAutomationCodeReturn
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by Dispose; no other state changes when the list is disposed.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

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
