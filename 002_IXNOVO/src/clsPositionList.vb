' Loads every Positions row as a clsPosition into a BindingList, ordered by the PositionPolish
' column, and translates position names between the English and Polish properties by scanning the
' loaded items. A failed load is silent: the list keeps the items added before the error and no
' message is shown.
Imports System.Data.SqlClient
Imports System.ComponentModel

Public Class clsPositionList
    Inherits BindingList(Of clsPosition)
    Implements IDisposable

    Private disposedValue As Boolean

    Public Sub New(VesselsConnectionString As String)
        Dim TSSSQL As String = ""
        disposedValue = False

        If VesselsConnectionString <> "" Then
            Dim ZALVINIAConnection As SqlConnection = New SqlConnection(VesselsConnectionString)
            ' Only ItemStamp is selected; each clsPosition receives its stamp and the connection
            ' string, and the sort fixes the order of the list.
            TSSSQL = "SELECT ItemStamp FROM Positions ORDER BY PositionPolish ASC"
            Dim TSSSQLCommand As SqlCommand = New SqlCommand(TSSSQL, ZALVINIAConnection)

            Try
                ZALVINIAConnection.Open()
                Dim TSSSQLDataReader As SqlDataReader = TSSSQLCommand.ExecuteReader()

                While TSSSQLDataReader.Read()
                    If TSSSQLDataReader("ItemStamp") IsNot DBNull.Value Then
                        ' Rows with a NULL ItemStamp are skipped.
                        Me.Add(New clsPosition(TSSSQLDataReader("ItemStamp").ToString(), VesselsConnectionString, False))
                    End If
                End While

                TSSSQLDataReader.Close()
                ZALVINIAConnection.Close()
            Catch ex As Exception
                ' Unlike clsPortLocalList, no message box is shown, so a failed load looks the
                ' same as a short or empty list.
                ZALVINIAConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the PositionPolish of the first item whose PositionEnglish matches; with no match
    ''' the input comes back unchanged, so callers cannot tell a miss from a name that is already
    ''' the same.
    ''' </summary>
    Public Function GetPositionPOL(PositionNameENG As String) As String
        Dim PositionNamePOL As String = PositionNameENG
        For i As Integer = 0 To Me.Count - 1
            If Me(i).PositionEnglish = PositionNameENG Then
                PositionNamePOL = Me(i).PositionPolish
                Exit For
            End If
        Next

        Return PositionNamePOL
    End Function

    ''' <summary>
    ''' Mirror of GetPositionPOL: first item with a matching PositionPolish gives its
    ''' PositionEnglish, otherwise the input is returned unchanged.
    ''' </summary>
    Public Function GetPositionENG(PositionNamePOL As String) As String
        Dim PositionNameENG As String = PositionNamePOL
        For i As Integer = 0 To Me.Count - 1
            If Me(i).PositionPolish = PositionNamePOL Then
                PositionNameENG = Me(i).PositionEnglish
                Exit For
            End If
        Next

        Return PositionNameENG
    End Function

#Region "IDisposable Support"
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
