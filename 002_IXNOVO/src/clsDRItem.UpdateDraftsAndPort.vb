' Saves edits to one row of DRItems in SQL Server, found by the item's stamp, through two update
' methods that share one pattern. Each method runs a parameterized SELECT to check that the row
' exists and then runs the UPDATE on the same open connection. It returns the affected-row count,
' -2 when no row matches, or -4 when no connection string is set. The port update can also copy
' the new port name into the item's loaded cargo operations and stoppages and save those that
' already exist. Errors are shown in a message box and are not raised.
Option Strict On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.Data.SqlClient

Partial Public Class clsDRItem
    Implements IDisposable

#Region "Variables"

#End Region

    ''' <summary>
    ''' Writes _DraftAFT and _DraftFWD to the row whose ItemStamp equals _ItemStamp. For example,
    ''' one matching row returns 1, no matching row returns -2, and an empty ConnectionString
    ''' returns -4.
    ''' </summary>
    Public Function UpdateEditDrafts() As Integer
        Dim strSQL As String =
            "UPDATE DRItems SET " &
            "DraftAFT=@DraftAFT, " &
            "DraftFWD=@DraftFWD " &
            "WHERE ItemStamp=@ItemStamp"

        If ConnectionString <> "" Then
            Dim strConnection As String = ConnectionString

            Dim cn As New SqlConnection(strConnection)

            Dim strSQLCheck As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim cm As New SqlCommand(strSQLCheck, cn)
            cm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                cn.Open()
                Dim dr As SqlDataReader
                dr = cm.ExecuteReader

                ' One row read is enough to confirm the stamp exists; the UPDATE still reports how
                ' many rows it changed.
                If dr.Read Then ' Code exists

                    ' The reader is closed before the UPDATE runs on the same connection, because
                    ' a SqlConnection without multiple active result sets allows only one open
                    ' reader.
                    dr.Close()
                    cm = New SqlCommand(strSQL, cn)
                    cm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cm.Parameters.AddWithValue("@DraftAFT", _DraftAFT)
                    cm.Parameters.AddWithValue("@DraftFWD", _DraftFWD)
                    Dim intResult As Integer = cm.ExecuteNonQuery
                    cn.Close()
                    Return intResult    ' Save successful

                Else
                    dr.Close()
                    cn.Close()
                    Return -2 ' Code doesn't exist
                End If

            Catch ex As Exception
                ' After the message box is shown, the function reaches its end without a Return
                ' and yields the Integer default 0, the same value as an UPDATE that changed no
                ' rows.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                cm.Dispose()
                cn.Dispose()
            End Try

        Else
            ' -4 tells callers that the connection is not configured, which is different from the
            ' -2 for a missing row.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Writes _PortName, and _PortCode into the DRI_PortPrefix column. When WithUploadedData is
    ''' True, it then gives every discharging, loading and stoppage entry the new port name.
    ''' </summary>
    Public Function UpdateEditPort(ByVal WithUploadedData As Boolean) As Integer
        Dim strSQL As String =
            "UPDATE DRItems SET " &
            "PortName=@PortName, " &
            "DRI_PortPrefix=@DRI_PortPrefix " &
            "WHERE ItemStamp=@ItemStamp"

        If ConnectionString <> "" Then
            Dim strConnection As String = ConnectionString

            Dim cn As New SqlConnection(strConnection)

            Dim strSQLCheck As String = "SELECT * FROM DRItems WHERE ItemStamp=@ItemStamp"
            Dim cm As New SqlCommand(strSQLCheck, cn)
            cm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                cn.Open()
                Dim dr As SqlDataReader
                dr = cm.ExecuteReader

                If dr.Read Then ' Code exists

                    dr.Close()
                    cm = New SqlCommand(strSQL, cn)
                    cm.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cm.Parameters.AddWithValue("@PortName", _PortName)
                    cm.Parameters.AddWithValue("@DRI_PortPrefix", _PortCode)
                    Dim intResult As Integer = cm.ExecuteNonQuery
                    ' The connection is closed before the child loops run, so the child saves do
                    ' not use it.
                    cn.Close()

                    If WithUploadedData Then
                        ' Each entry is reached by position through ElementAt(i).Value. Its place
                        ' is changed in memory even when IsNew is set, but only entries that are
                        ' not new are written back with UpdateEdit(False, "").
                        For i As Integer = 0 To Me.CargoDischargingOperation.CargosOperations.Count - 1
                            CargoDischargingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = Me._PortName
                            If Not CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew Then
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                CargoDischargingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        For i As Integer = 0 To Me.CargoLoadingOperation.CargosOperations.Count - 1
                            CargoLoadingOperation.CargosOperations.ElementAt(i).Value.OperationPlace = Me._PortName
                            If Not CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew Then
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.UpdateEdit(False, "")
                                CargoLoadingOperation.CargosOperations.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                        ' Stoppages follow the same rule, using StoppagePlace instead of
                        ' OperationPlace.
                        For i As Integer = 0 To Me.Stoppages.DRStoppages.Count - 1
                            Stoppages.DRStoppages.ElementAt(i).Value.StoppagePlace = Me._PortName
                            If Not Stoppages.DRStoppages.ElementAt(i).Value.IsNew Then
                                Stoppages.DRStoppages.ElementAt(i).Value.UpdateEdit(False, "")
                                Stoppages.DRStoppages.ElementAt(i).Value.IsNew = False
                            End If
                        Next

                    End If
                    ' The return value counts only the DRItems update; the results of the child
                    ' UpdateEdit calls are ignored.
                    Return intResult    ' Save successful

                Else
                    dr.Close()
                    cn.Close()
                    Return -2 ' Code doesn't exist
                End If

            Catch ex As Exception
                ' As in the drafts update, a caught exception makes this function return 0.
                XtraMessageBox.Show(ex.Message.ToString, "clsDRItem_UpdateEditPort", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Finally
                cm.Dispose()
                cn.Dispose()
            End Try

        Else
            Return -4
        End If
    End Function

End Class
