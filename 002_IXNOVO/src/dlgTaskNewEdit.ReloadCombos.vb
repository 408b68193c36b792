' Fills two combo boxes on the task dialog. Layout names come from the TasksLayouts table in the
' vessels database, and vessel names come from the vessel collection held on the main form. Each
' routine clears its own combo box and then refills it.
Imports DevExpress.Data
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Reflection.Emit
Imports Microsoft.VisualBasic
Partial Public Class dlgTaskNewEdit
    Inherits DevExpress.XtraEditors.XtraForm

#Region "PROCEDURE - Populate Layout No and names on combo box"
    Private Sub procReloadCmbLayouts()
        Dim svSql As String
        Dim svSqlCn As SqlClient.SqlConnection
        Dim svSqlCmd As SqlClient.SqlCommand
        Dim svSqlDR As SqlClient.SqlDataReader
        'Get data from local dB
        If flagVesselsConnectionString = "" Then Exit Sub
        svSqlCn = New SqlClient.SqlConnection(flagVesselsConnectionString)
        svSql = "SELECT * FROM TasksLayouts"
        svSqlCmd = New SqlClient.SqlCommand(svSql, svSqlCn)
        Try
            svSqlCn.Open()
            svSqlDR = svSqlCmd.ExecuteReader()
            ' The list is cleared only after the reader opens, so a failed open or query keeps the
            ' previous items.
            cmbTaskLayoutName.Properties.Items.Clear()
            Do While svSqlDR.Read = True

                If Not svSqlDR("TaskNo") Is DBNull.Value Then
                    ' A row is listed only when its TaskNo text is exactly four characters long,
                    ' so "0012" is kept and "12" is skipped. A null TaskName adds an empty entry.
                    If svSqlDR("TaskNo").ToString.Length = 4 Then
                        If svSqlDR("TaskName") Is DBNull.Value Then
                            cmbTaskLayoutName.Properties.Items.Add("")
                        Else
                            cmbTaskLayoutName.Properties.Items.Add(svSqlDR("TaskName").ToString)
                        End If
                    Else
                    End If
                End If
            Loop
            svSqlDR.Close()
            svSqlCn.Close()

        Catch ex As Exception
            svSqlCn.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region
    Private Sub procReloadCmbVessels()

        cmbVessels.Properties.Items.Clear()
        ' A vessel is added, unchecked and in collection order, only when its status DBSystem
        ' equals the main form's DBSystem.
        For svIdx As Integer = 0 To frmZALVINIA.ZALVINIA.Vessels.Count - 1
            If frmZALVINIA.ZALVINIA.Vessels.ElementAt(svIdx).Value.VesselStatus.DBSystem = frmZALVINIA.ZALVINIA.DBSystem Then
                cmbVessels.Properties.Items.Add(frmZALVINIA.ZALVINIA.Vessels.ElementAt(svIdx).Value.VesselName, CheckState.Unchecked)

            End If
        Next
    End Sub
End Class
