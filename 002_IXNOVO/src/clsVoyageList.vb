Imports System.ComponentModel

''' <summary>
''' Voyages from the vessel database, newest DateBegin first.
''' </summary>
Public Class clsVoyageList
    Inherits System.ComponentModel.BindingList(Of clsVoyage)
    Implements IDisposable

    Public Sub New(ByVal VesselConnectionString As String)

        If VesselConnectionString <> "" Then
            Dim MyVesselDB As New System.Data.SqlClient.SqlConnection(VesselConnectionString)
            Dim VesselsSelectString As String = "SELECT ItemStamp FROM Voyages ORDER BY DateBegin DESC"
            Dim VesselCommand As New System.Data.SqlClient.SqlCommand(VesselsSelectString, MyVesselDB)

            Try
                MyVesselDB.Open()
                Dim VesselReader As System.Data.SqlClient.SqlDataReader = VesselCommand.ExecuteReader()
                ' Only the stamp is selected here. Each clsVoyage builds itself from that stamp
                ' and the connection string.
                While VesselReader.Read()
                    If VesselReader("ItemStamp") IsNot DBNull.Value Then
                        Me.Add(New clsVoyage(VesselReader("ItemStamp").ToString, VesselConnectionString))
                    End If
                End While
                VesselReader.Close()
                MyVesselDB.Close()
            Catch ex As Exception
                ' The connection is closed and the error is shown. The list keeps the voyages read
                ' before the failure, or stays empty if Open failed.
                MyVesselDB.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info",
                                                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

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
