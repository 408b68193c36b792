' Loads every ERItems row into a bindable list of clsEREngineDetailExpImp items, one item per row
' in reader order. The parameterless constructor gives an empty list to fill by hand. The loading
' constructor hands each item both connection strings, so its UpdateNew and UpdateDelete later act
' on the same database.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class clsEREngineDetailListExpImp
    Inherits BindingList(Of clsEREngineDetailExpImp)
    Implements IDisposable

    Private disposedValue As Boolean

    Public Sub New()
    End Sub

    Public Sub New(DatabaseConnectionString As String, VesselsConnectionString As String)
        ' An empty connection string leaves the list empty and shows no message.
        If DatabaseConnectionString <> "" Then
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim Command As New SqlCommand("SELECT * FROM ERItems", Connection)
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader
                While Reader.Read
                    ' The item starts with a fresh GUID and defaults, which the row's values then
                    ' overwrite.
                    Dim Item As New clsEREngineDetailExpImp(DatabaseConnectionString, VesselsConnectionString)
                    Item.ItemStamp = Reader("ERI_ItemStamp").ToString
                    ' Unlike the single-item loader, no column is checked for DBNull. Text columns
                    ' become "" through ToString, but a null in IsCommon, EngineBlockNumber,
                    ' ArrowDirection, X or Y fails conversion, and the Catch then leaves only the
                    ' rows added before it.
                    Item.IsCommon = Reader("ERI_IsCommon")
                    Item.ComponentNumber = Reader("ERI_ComponentNumber").ToString
                    Item.JobNumber = Reader("ERI_JobNumber").ToString
                    Item.ItemCode = Reader("ERI_ItemCode").ToString
                    Item.EngineName = Reader("ERI_EngineName").ToString
                    Item.EngineBlockNumber = Reader("ERI_EngineBlockNumber")
                    Item.ArrowDirection = Reader("ERI_ArrowDirection")
                    Item.X = Reader("ERI_X")
                    Item.Y = Reader("ERI_Y")
                    Item.AlterNumber = Reader("ERI_AlterNumber").ToString
                    Me.Add(Item)
                End While
                Reader.Close()
                Connection.Close()

            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "clsEREngineDetailListExpImp", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not disposedValue Then
            If disposing Then
            End If
        End If
        disposedValue = True
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
