' Loads every port from the Ports table, ordered by name, into a bindable list of clsPort objects.
' It can also flag them all as deleted through each port's UpdateDelete. Each port is constructed
' from its ItemStamp, the connection string and False.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsPortList
    Inherits BindingList(Of clsPort)
    Implements IDisposable

    Sub New(ByVal nVesselsConnectionString As String)
        Dim isSQL As String = ""

        If nVesselsConnectionString <> "" Then
            Dim iC As New SqlConnection(nVesselsConnectionString)
            isSQL = "SELECT ItemStamp, PortName FROM Ports ORDER BY PortName ASC"
            Dim iCmd As New SqlCommand(isSQL, iC)

            Try
                iC.Open()
                Dim iRD As SqlDataReader = iCmd.ExecuteReader
                Do While iRD.Read
                    ' Rows with a NULL ItemStamp are skipped, so the list can hold fewer ports
                    ' than the table has rows.
                    If iRD("ItemStamp") IsNot System.DBNull.Value Then
                        Me.Add(New clsPort(iRD("ItemStamp").ToString, nVesselsConnectionString, False))
                    End If
                Loop
                iRD.Close()
                iC.Close()
            Catch ex As Exception
                ' Errors are swallowed without a message; ports added before the failure stay in
                ' the list.
                iC.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the count only when every UpdateDelete returned exactly 1, otherwise -1. Example:
    ''' three ports where one returns 0 give cc = 2, not 3, so -1. An empty list returns 0. Ports
    ''' stay in the list either way.
    ''' </summary>
    Public Function DeleteAll() As Integer
        Dim sc As Integer = Me.Count
        Dim cc As Integer = 0
        Dim rret As Integer

        For c As Integer = 0 To Me.Count - 1
            rret = Me.Item(c).UpdateDelete(False, "")
            If rret = 1 Then
                cc += rret
            End If
        Next

        If cc = sc Then
            Return cc
        End If

        Return -1
    End Function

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

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
