' Builds a bindable list of _clsExRunHour items, one for each MAComponents row that is not deleted
' and has its run-hours flag set, ordered by MAC_ItemStamp. Each item gets the row's stamp and the
' same connection string, so any further loading for an item happens inside _clsExRunHour. An
' empty connection string gives an empty list.
Imports System.ComponentModel

Public Class _clsExRunHourList
    Inherits BindingList(Of _clsExRunHour)
    Implements IDisposable

    Public Sub New(ByVal VesselConnectionString As String)
        If VesselConnectionString <> "" Then
            Dim myVesselConnExRunHour = New SqlClient.SqlConnection(VesselConnectionString)
            Dim mySQLVesselExRunHour As String = "SELECT MAC_ItemStamp FROM MAComponents WHERE MAC_IsDeleted='False' AND MAC_IsRunHours='True' ORDER BY MAC_ItemStamp ASC"
            Dim myVesselCmdExRunHour = New SqlClient.SqlCommand(mySQLVesselExRunHour, myVesselConnExRunHour)

            Try
                myVesselConnExRunHour.Open()
                Dim myVesselReadRHDoc As SqlClient.SqlDataReader = myVesselCmdExRunHour.ExecuteReader()
                While myVesselReadRHDoc.Read()
                    ' Rows with a NULL stamp are skipped, so the list can hold fewer items than
                    ' the query returned rows.
                    If myVesselReadRHDoc("MAC_ItemStamp") IsNot DBNull.Value Then
                        Me.Add(New _clsExRunHour(myVesselReadRHDoc("MAC_ItemStamp").ToString, VesselConnectionString))
                    End If
                End While
                myVesselReadRHDoc.Close()
                myVesselConnExRunHour.Close()
            Catch ex As Exception
                ' The connection is closed and the exception is rethrown to the caller. The TA
                ' classes in this document only show the message instead.
                myVesselConnExRunHour.Close()
                Throw
            End Try
        End If
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose only sets the flag. The list keeps no connection open after the constructor
        ' returns.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
