' Fills TasksEdited with one task header per matching vessel, keyed by vessel name, taking only
' vessels whose status DBSystem equals the current DBSystem and whose connection string is not
' empty. In "New" mode each such vessel gets a fresh header with an empty stamp. Any other mode
' queries that vessel's database for non-deleted headers with the given clipping and builds a
' header from each row's ItemStamp.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Services
Imports System.Data.SqlClient
Imports System.Linq

Partial Public Class dlgTaskNewEdit
    Inherits XtraForm

    Private Sub procLoadTaskSerie(ByVal OpenMode As String, ByVal ClippingName As String)
        Select Case OpenMode
            Case "New"
                ' Clearing first means a repeated call rebuilds the set rather than adding to
                ' entries from an earlier load.
                TasksEdited.Clear()
                For i = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    ' Vessels belonging to another database system are skipped, so TasksEdited can
                    ' hold fewer entries than Vessels.
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                            Dim task As New clsTAHeader(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, "", frmZALVINIA.ZALVINIA.DBSystem, frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString, flagDocumentsPath, False)
                            TasksEdited.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, task)
                        End If
                    End If
                Next
            ' Every OpenMode other than the exact string "New" takes this loading path.
            Case Else
                TasksEdited.Clear()
                For i = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
                    If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                        If frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString <> "" Then
                            ' VesselCode holds the vessel's connection string, not a code.
                            Dim VesselCode As String = frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString
                            Dim sql As String = "SELECT * FROM TAHeaders WHERE TAH_Clipping=@TAH_Clipping AND IsDeleted = 'False'"
                            Dim dbConnection As New SqlConnection(VesselCode)
                            Dim sqlCommand As New SqlCommand(sql, dbConnection)
                            ' The clipping name goes in as a parameter, so its text is never
                            ' spliced into the SQL.
                            sqlCommand.Parameters.AddWithValue("@TAH_Clipping", ClippingName)
                            Try
                                dbConnection.Open()
                                Dim reader As SqlDataReader = sqlCommand.ExecuteReader()
                                While reader.Read()
                                    Dim task As New clsTAHeader(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value, reader("ItemStamp").ToString(), flagDocumentsPath, frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.DatabaseConnectionString, frmZALVINIA.ZALVINIA.VesselsConnectionString)
                                    TasksEdited.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(i).Value.VesselName, task)
                                End While
                                reader.Close()
                                dbConnection.Close()
                            Catch ex As Exception
                                ' A failure on one vessel shows its message and the loop moves on,
                                ' keeping headers already added for other vessels.
                                dbConnection.Close()
                                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                    End If
                Next
        End Select
    End Sub
End Class
