' Loads user rows from the MySQL vousers table into a bindable list of clsUserMySQL objects and
' answers lookups by ItemStamp. The constructor that takes a connection string runs one query
' chosen by WithDeleted. It copies each row's VOU_ columns into a new clsUserMySQL created with
' the same connection string and marks that entry as not new. The parameterless constructor leaves
' the list empty. Both lookups scan the list's current items from index 0.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

Public Class clsUserMySQLList
    Inherits System.ComponentModel.BindingList(Of clsUserMySQL)
    Implements IDisposable

#Region " IDisposable Support "
    ' Pour détecter les appels redondants

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag is set only on the first call, and the class holds no resources, so Dispose
        ' changes nothing else.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' Ce code est ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Jetable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads vousers in ascending last-name order and always excludes rows with an empty or NULL
    ''' first or last name. WithDeleted = False also keeps only rows whose VOU_IsDeleted is 'False'.
    ''' </summary>
    Public Sub New(ByVal VoyagerdataConnectionString As String, _
                ByVal WithDeleted As Boolean, _
                   Optional ByVal WithDamaged As Boolean = False)

        Dim aQuery As String = ""
        Dim MyVoyagerData As MySqlConnection

        ' An empty connection string leaves the list empty and shows no error.
        If VoyagerdataConnectionString <> "" Then
            MyVoyagerData = New MySqlConnection(VoyagerdataConnectionString)

            Select Case WithDeleted
                Case True
                    aQuery = "SELECT * FROM vousers WHERE VOU_FirstName<>'' AND VOU_LastName<>'' ORDER BY VOU_LastName ASC"
                Case False
                    aQuery = "SELECT * FROM vousers WHERE VOU_IsDeleted='False' AND VOU_FirstName<>'' AND VOU_LastName<>'' ORDER BY VOU_LastName ASC"
            End Select

            Dim aVoyagerDataCommand As New MySqlCommand(aQuery, MyVoyagerData)

            Try
                MyVoyagerData.Open()
                Dim aVoyageDataReader As MySqlDataReader = aVoyagerDataCommand.ExecuteReader()
                While aVoyageDataReader.Read()
                    If aVoyageDataReader("VOU_ItemStamp") IsNot DBNull.Value Then
                        Dim tmpUser As New clsUserMySQL(VoyagerdataConnectionString)
                        tmpUser.ItemStamp = aVoyageDataReader("VOU_ItemStamp").ToString
                        tmpUser.FirstName = aVoyageDataReader("VOU_FirstName").ToString
                        tmpUser.LastName = aVoyageDataReader("VOU_LastName").ToString
                        tmpUser.UserSignature = aVoyageDataReader("VOU_UserSignature").ToString
                        tmpUser.Position = aVoyageDataReader("VOU_Position").ToString
                        tmpUser.Login = aVoyageDataReader("VOU_Login").ToString
                        tmpUser.Password = aVoyageDataReader("VOU_Password").ToString
                        ' VOU_AccessLevel goes through CInt, so a NULL there throws, ends the load
                        ' at that row and sends the error to the Catch.
                        tmpUser.AccessLevel = CInt(aVoyageDataReader("VOU_AccessLevel"))
                        tmpUser.Activated = aVoyageDataReader("VOU_Activated")
                        tmpUser.MailAddress = aVoyageDataReader("VOU_MailAddress").ToString
                        tmpUser.RemindMePassword = aVoyageDataReader("VOU_RemindMePassword").ToString
                        tmpUser.Suspended = aVoyageDataReader("VOU_Suspended")
                        tmpUser.DateModified = aVoyageDataReader("VOU_DateModified")
                        tmpUser.Department = aVoyageDataReader("VOU_Department").ToString
                        tmpUser.IsDeleted = aVoyageDataReader("VOU_IsDeleted")
                        ' Each entry is marked as not new because it comes from an existing row.
                        ' This constructor inserts no placeholder entries, so index 0 holds the
                        ' first row returned.
                        tmpUser.IsNew = False
                        Me.Add(tmpUser)
                    End If
                End While
                aVoyageDataReader.Close()
                MyVoyagerData.Close()
            Catch ex As Exception
                ' Rows added before the failure remain, so after an error the list may be partial
                ' or empty; the error is shown.
                MyVoyagerData.Close()
                ' en cas d'erreur
                ' Ne rien inserer sinon erreur car le format n'est plus le meme
                XtraMessageBox.Show(ex.Message.ToString, "clsUserMySQLList", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Returns True at the first item with an equal ItemStamp, and False otherwise, including for
    ''' an empty list.
    ''' </summary>
    Public Function IsItemStamp(ByVal ItemStamp As String, ByVal VesselsConnectionString As String) As Boolean

        Dim Result As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If Me(i).ItemStamp = ItemStamp Then
                Return True
            End If
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Returns the index of the first matching item, so the lowest index wins on duplicates, and -1
    ''' when nothing matches.
    ''' </summary>
    Public Function GetItemStampIndex(ByVal ItemStamp As String) As Integer

        Dim Result As Integer = -1

        For i As Integer = 0 To Me.Count - 1
            If Me(i).ItemStamp = ItemStamp Then
                Return i
            End If
        Next

        Return Result
    End Function


End Class
