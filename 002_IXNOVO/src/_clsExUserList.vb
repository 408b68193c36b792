' Loads every row of the Users table into a bindable list of _clsExUser, ordered by last name,
' once in the constructor. Each user built gets the same connection string and is marked as not
' new.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class _clsExUserList
    Inherits BindingList(Of _clsExUser)
    Implements IDisposable

    ''' <summary>
    ''' An empty connection string leaves the list empty. Rows whose ItemStamp is null are skipped.
    ''' </summary>
    Sub New(VesselsConnectionString As String)

        Dim sql As String = ""
        If Not VesselsConnectionString = "" Then
            Dim connection As New SqlConnection(VesselsConnectionString)
            sql = "SELECT * FROM Users ORDER BY LastName ASC"
            Dim command As New SqlCommand(sql, connection)
            Try
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader()
                While reader.Read
                    If Not reader("ItemStamp") Is DBNull.Value Then
                        Dim newItem As New _clsExUser(VesselsConnectionString)
                        newItem.ItemStamp = reader("ItemStamp").ToString
                        newItem.FirstName = reader("FirstName").ToString
                        newItem.LastName = reader("LastName").ToString
                        newItem.UserSignature = reader("UserSignature").ToString
                        newItem.Position = reader("Position").ToString
                        newItem.Login = reader("Login").ToString
                        newItem.Password = reader("Password").ToString
                        newItem.AccessLevel = reader("AccessLevel").ToString
                        ' Verified, Suspended, DateModified and IsDeleted are assigned without a
                        ' null check, so a DBNull in any of them throws. The catch below then
                        ' shows the message, and the list keeps only the users added before that
                        ' row.
                        newItem.Verified = reader("Verified")
                        newItem.VerificationString = reader("VerificationString").ToString
                        newItem.MailAddress = reader("MailAddress").ToString
                        newItem.RemindMePassword = reader("RemindMePassword").ToString
                        newItem.Suspended = reader("Suspended")
                        newItem.DateModified = reader("DateModified")
                        newItem.Department = reader("Department").ToString
                        newItem.IsDeleted = reader("IsDeleted")
                        newItem.IsNew = False
                        Me.Add(newItem)
                    End If
                End While
                reader.Close()
                connection.Close()
            Catch ex As Exception
                ' The error is shown to the user, so a failed load is not mistaken for a shorter or
                ' empty list.
                connection.Close()
                XtraMessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            ' Only a flag is set; the list holds no connection after the constructor ends.
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
