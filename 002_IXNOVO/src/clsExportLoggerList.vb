Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Public Class clsExportLoggerList
    Inherits BindingList(Of clsExportLogger)
    Implements IDisposable

    Private disposedValue As Boolean

    'IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)

        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in 'Dispose(disposing As Boolean)'
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub

    ' Contains the list of the Imports or Exports results
    Public Sub New(VesselConnectionString As String)

        ' cerc if there does exist any export at all in the table
        Dim CurrentSyncfile As String = ""
        ' An empty or Nothing connection string leaves the list empty, since Nothing compares
        ' equal to "".
        If Not VesselConnectionString = "" Then


            Dim F_connection = New SqlConnection(VesselConnectionString)
            ' The DESC sort keeps rows with the same SyncFileName next to each other, which the
            ' skip below relies on. Without it, one file could be listed more than once.
            Dim SqlStm As String = "SELECT ItemStamp, SyncFileName FROM Export ORDER BY SyncFileName DESC"

            Dim F_command = New SqlCommand(SqlStm, F_connection)
            Try
                F_connection.Open()
                Dim DReader As SqlDataReader
                DReader = F_command.ExecuteReader

                ' Reads the single vessel progressively
                While DReader.Read


                    ' Only the previous row is compared, so each file name gives one entry. It
                    ' uses the ItemStamp of whichever row of that name the server returns first.
                    If Not DReader("SyncFileName").ToString = CurrentSyncfile Then

                        Dim VoyID As New clsExportLogger(DReader("ItemStamp").ToString, VesselConnectionString)

                        ' Add the voyage id ya.
                        ''---------------------
                        Me.Add(VoyID)

                        CurrentSyncfile = DReader("SyncFileName").ToString

                    End If
                End While

                ' Shut down thing.
                DReader.Close()
                F_connection.Close()

            Catch ex As Exception
                F_connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsExportLoggersList-New", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

    End Sub


End Class
