' Builds bindable lists of clsUser objects from the Users table and lets callers look users up by
' ItemStamp. Each constructor that takes a connection string picks a query from its arguments and
' reads rows in ascending last-name order. It adds one clsUser, created with that same connection
' string, for each row whose ItemStamp is not NULL. Depending on the constructor and on errors,
' placeholder entries are then inserted at the head: a clsUser built only from the connection
' string, and/or one built from "ADMI" and "ALLSHIPS". When these entries are present, database
' rows start at index 1 or 2.
Imports System.ComponentModel

Public Class clsUserList
    Inherits System.ComponentModel.BindingList(Of clsUser)
    Implements IDisposable

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Lists non-suspended users with the given position. Each row supplies only its ItemStamp, and
    ''' the user itself is filled by LoadByItemStamp on a new clsUser while this reader is still
    ''' open. An empty connection string leaves the list empty.
    ''' </summary>
    Public Sub New(ByVal nPosition As String, _
                    ByVal nVesselsConnectionString As String)

        Dim aQuery As String = ""
        Dim MyVessels As System.Data.SqlClient.SqlConnection

        If nVesselsConnectionString <> "" Then
            MyVessels = New System.Data.SqlClient.SqlConnection(nVesselsConnectionString)
            aQuery = "SELECT * FROM Users WHERE Position=@Position AND Suspended='False' ORDER BY LastName ASC"
            Dim aVesselsCommand As New System.Data.SqlClient.SqlCommand(aQuery, MyVessels)
            aVesselsCommand.Parameters.AddWithValue("@Position", nPosition)
            Try
                MyVessels.Open()
                Dim aVesselsReader As System.Data.SqlClient.SqlDataReader = aVesselsCommand.ExecuteReader()
                While aVesselsReader.Read()
                    If aVesselsReader("ItemStamp") IsNot DBNull.Value Then
                        Dim tmpUser As New clsUser(nVesselsConnectionString)
                        tmpUser.LoadByItemStamp(aVesselsReader("ItemStamp").ToString)
                        Me.Add(tmpUser)
                    End If
                End While
                aVesselsReader.Close()
                MyVessels.Close()

                ' For the "Administrator" position, the ADMI/ALLSHIPS entry goes in at index 0,
                ' ahead of the sorted database rows.
                If nPosition = "Administrator" Then
                    Dim newUser As New clsUser("ADMI", "ALLSHIPS")
                    Me.Insert(0, newUser)
                End If

            Catch ex As Exception
                ' On any error the connection is closed and a clsUser built only from the
                ' connection string goes in at index 0. Users added before the failure stay after
                ' it, and no ADMI entry is added.
                MyVessels.Close()
                ' en cas d'erreur
                Dim tmpUser As New clsUser(nVesselsConnectionString)
                Me.Insert(0, tmpUser)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Uses the same position and suspension filter as the first constructor, but copies the fields
    ''' straight from each row instead of reloading each user by stamp.
    ''' </summary>
    Public Sub New(ByVal Position As String, _
                ByVal VesselsConnectionString As String, _
                ByVal WithDeleted As Boolean)

        Dim aQuery As String = ""
        Dim MyVessels As System.Data.SqlClient.SqlConnection

        If VesselsConnectionString <> "" Then
            MyVessels = New System.Data.SqlClient.SqlConnection(VesselsConnectionString)

            ' WithDeleted = True drops the IsDeleted test, so deleted users appear; False keeps
            ' only rows with IsDeleted 'False'. Both queries still exclude suspended users.
            Select Case WithDeleted
                Case True
                    aQuery = "SELECT * FROM Users WHERE Position=@Position AND Suspended='False' ORDER BY LastName ASC"
                Case False
                    aQuery = "SELECT * FROM Users WHERE Position=@Position AND Suspended='False' AND IsDeleted='False' ORDER BY LastName ASC"
            End Select

            Dim aVesselsCommand As New System.Data.SqlClient.SqlCommand(aQuery, MyVessels)
            aVesselsCommand.Parameters.AddWithValue("@Position", Position)
            Try
                MyVessels.Open()
                Dim aVesselsReader As System.Data.SqlClient.SqlDataReader = aVesselsCommand.ExecuteReader()
                While aVesselsReader.Read()
                    If aVesselsReader("ItemStamp") IsNot DBNull.Value Then
                        Dim tmpUser As New clsUser(VesselsConnectionString)
                        tmpUser.ItemStamp = aVesselsReader("ItemStamp").ToString
                        tmpUser.FirstName = aVesselsReader("FirstName").ToString
                        tmpUser.LastName = aVesselsReader("LastName").ToString
                        tmpUser.UserSignature = aVesselsReader("UserSignature").ToString
                        tmpUser.Position = aVesselsReader("Position").ToString
                        tmpUser.Login = aVesselsReader("Login").ToString
                        tmpUser.Password = aVesselsReader("Password").ToString
                        tmpUser.AccessLevel = aVesselsReader("AccessLevel").ToString
                        ' CInt on a NULL Verified column throws, which sends the constructor to
                        ' the Catch with only the rows read so far.
                        tmpUser.Verified = CInt(aVesselsReader("Verified"))
                        tmpUser.VerificationString = aVesselsReader("VerificationString").ToString
                        tmpUser.MailAddress = aVesselsReader("MailAddress").ToString
                        tmpUser.RemindMePassword = aVesselsReader("RemindMePassword").ToString
                        tmpUser.Suspended = aVesselsReader("Suspended")
                        tmpUser.DateModified = aVesselsReader("DateModified")
                        tmpUser.Department = aVesselsReader("Department").ToString
                        tmpUser.IsDeleted = aVesselsReader("IsDeleted")

                        ' Each entry is flagged as valid and not new, because it comes from a row
                        ' that already exists in the table.
                        tmpUser.ValidUser = True
                        tmpUser.IsNew = False
                        Me.Add(tmpUser)
                    End If
                End While
                aVesselsReader.Close()
                MyVessels.Close()

                ' The "Administrator" position again gets the ADMI/ALLSHIPS entry at index 0.
                If Position = "Administrator" Then
                    Dim newUser As New clsUser("ADMI", "ALLSHIPS")
                    Me.Insert(0, newUser)
                End If

            Catch ex As Exception
                MyVessels.Close()
                ' en cas d'erreur
                Dim tmpUser As New clsUser(VesselsConnectionString)
                Me.Insert(0, tmpUser)
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Lists users of every position. WithDeleted and WithDamaged pick one of four queries, and
    ''' AddAdministrator asks for two head entries.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String, _
                    ByVal WithDeleted As Boolean, _
                    Optional ByVal WithDamaged As Boolean = False, _
                    Optional ByVal AddAdministrator As Boolean = False)

        Dim aQuery As String = ""
        Dim MyVessels As System.Data.SqlClient.SqlConnection

        If VesselsConnectionString <> "" Then
            MyVessels = New System.Data.SqlClient.SqlConnection(VesselsConnectionString)

            ' WithDamaged = False keeps only rows whose FirstName and LastName are both non-empty,
            ' and NULL names fail the <> test as well. For example, WithDeleted False with
            ' WithDamaged True filters only on IsDeleted='False', so blank-named users are
            ' included.
            Select Case WithDeleted
                Case True
                    Select Case WithDamaged
                        Case True
                            aQuery = "SELECT * FROM Users ORDER BY LastName ASC"
                        Case False
                            aQuery = "SELECT * FROM Users WHERE FirstName<>'' AND LastName <>'' ORDER BY LastName ASC"
                    End Select
                Case False
                    Select Case WithDamaged
                        Case True
                            aQuery = "SELECT * FROM Users WHERE IsDeleted='False' ORDER BY LastName ASC"
                        Case False
                            aQuery = "SELECT * FROM Users WHERE IsDeleted='False' AND FirstName<>'' AND LastName <>'' ORDER BY LastName ASC"
                    End Select
            End Select
            Dim aVesselsCommand As New System.Data.SqlClient.SqlCommand(aQuery, MyVessels)

            Try
                MyVessels.Open()
                Dim aVesselsReader As System.Data.SqlClient.SqlDataReader = aVesselsCommand.ExecuteReader()
                While aVesselsReader.Read()
                    If aVesselsReader("ItemStamp") IsNot DBNull.Value Then
                        Dim tmpUser As New clsUser(VesselsConnectionString)
                        tmpUser.ItemStamp = aVesselsReader("ItemStamp").ToString
                        tmpUser.FirstName = aVesselsReader("FirstName").ToString
                        tmpUser.LastName = aVesselsReader("LastName").ToString
                        tmpUser.UserSignature = aVesselsReader("UserSignature").ToString
                        tmpUser.Position = aVesselsReader("Position").ToString
                        tmpUser.Login = aVesselsReader("Login").ToString
                        tmpUser.Password = aVesselsReader("Password").ToString
                        tmpUser.AccessLevel = aVesselsReader("AccessLevel").ToString
                        tmpUser.Verified = CInt(aVesselsReader("Verified"))
                        tmpUser.VerificationString = aVesselsReader("VerificationString").ToString
                        tmpUser.MailAddress = aVesselsReader("MailAddress").ToString
                        tmpUser.RemindMePassword = aVesselsReader("RemindMePassword").ToString
                        tmpUser.Suspended = aVesselsReader("Suspended")
                        tmpUser.DateModified = aVesselsReader("DateModified")
                        tmpUser.Department = aVesselsReader("Department").ToString
                        tmpUser.IsDeleted = aVesselsReader("IsDeleted")

                        tmpUser.ValidUser = True
                        tmpUser.IsNew = False
                        Me.Add(tmpUser)
                    End If
                End While
                aVesselsReader.Close()
                MyVessels.Close()

                ' With AddAdministrator, index 0 gets a clsUser built only from the connection
                ' string and index 1 gets the ADMI/ALLSHIPS entry, so database rows start at index
                ' 2.
                If AddAdministrator = True Then
                    Dim newUser As New clsUser(VesselsConnectionString)
                    Me.Insert(0, newUser)

                    Dim aNewUser As New clsUser("ADMI", "ALLSHIPS")
                    Me.Insert(1, aNewUser)
                End If
            Catch ex As Exception
                ' On error, both head entries are inserted whether or not AddAdministrator was
                ' set, ahead of any rows read before the failure.
                MyVessels.Close()
                ' en cas d'erreur
                Dim tmpUser As New clsUser(VesselsConnectionString)
                Me.Insert(0, tmpUser)
                Dim aNewUser As New clsUser("ADMI", "ALLSHIPS")
                Me.Insert(1, aNewUser)
            End Try
        Else
            ' Without a connection string no query runs, and the list stays empty unless
            ' AddAdministrator asks for the two head entries.
            If AddAdministrator = True Then
                Dim newUser As New clsUser(VesselsConnectionString)
                Me.Insert(0, newUser)

                Dim aNewUser As New clsUser("ADMI", "ALLSHIPS")
                Me.Insert(1, aNewUser)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first item whose ItemStamp equals the argument, and False when nothing
    ''' matches or the list is empty. Head entries are searched like any other item.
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
    ''' Returns the index of the first match, so with duplicate stamps the lowest index wins; -1
    ''' means no match. Head entries count toward the index.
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

#Region " IDisposable Support "
    ' Pour détecter les appels redondants

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' Ce code est ajouté par Visual Basic pour permettre l'implémentation correcte du modèle Jetable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne modifiez pas ce code. Placez le code de nettoyage dans Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
