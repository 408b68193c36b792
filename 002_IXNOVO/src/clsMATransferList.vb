' Loads material transfer records from the MATransfers table of a SQL Server database into a
' bindable list of clsMATransfer objects. One constructor instead only totals the transferred
' quantity for a single item. Each constructor opens its own SqlConnection, runs one parameterised
' query and reads the rows with a SqlDataReader. For each row read, a clsMATransfer is built from
' the columns, and a clsMAUnit built from the row's unit stamp supplies the unit title in the
' application's SystemLanguage. Exceptions are not rethrown: each constructor shows the error text
' in a DevExpress message box whose caption names that constructor.
Option Explicit On
Option Infer On
Imports System.Data.SqlClient
Imports System.IO.File
Imports Microsoft.VisualBasic

''' <summary>
''' BindingList raises list-change notifications as rows are added, so an instance can be bound
''' straight to a grid. Rows are appended in reader order and never reloaded, so seeing newer data
''' takes a fresh instance.
''' </summary>
Public Class clsMATransferList
    Inherits System.ComponentModel.BindingList(Of clsMATransfer)
    Implements IDisposable

    ''' <summary>
    ''' Total of TRA_QuantityTransfered over active, non-deleted transfers of one item number, set
    ''' only by the item-number constructor. For example, matching rows of 3 and 5 give 8. It stays
    ''' 0 for the other constructors, for an empty connection string, or when no row matches.
    ''' </summary>
    Public Transferred As Integer = 0

    ''' <summary>
    ''' Creates an empty list with no database access, for callers that add items themselves.
    ''' </summary>
    Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Computes Transferred only and adds no items, so the list itself stays empty. An empty
    ''' connection string skips the query entirely.
    ''' </summary>
    Sub New(ByVal TransferItemNumber As String, ByVal VesselsConnectionString As String)

        If VesselsConnectionString <> "" Then
            Dim CS As String
            CS = VesselsConnectionString

            Dim stocktransferQuery As String
            ' Deleted and non-Active transfers are left out of the sum. The item number goes in as
            ' a parameter rather than being spliced into the SQL text.
            stocktransferQuery = "SELECT SUM(TRA_QuantityTransfered) AS Transferred FROM MATransfers" _
                & " WHERE TRA_IsDeleted='False' AND TRA_Status='Active'" _
                & " AND TRA_TransferItemNumber=@TRA_TransferItemNumber"

            Dim stocktransferConnection As New SqlConnection(CS)
            Dim stocktransferCommand As New SqlCommand(stocktransferQuery, stocktransferConnection)
            stocktransferCommand.Parameters.AddWithValue("@TRA_TransferItemNumber", TransferItemNumber)

            Try
                stocktransferConnection.Open()
                Dim rdr As SqlDataReader = stocktransferCommand.ExecuteReader()
                If rdr.Read() Then
                    ' SUM over no matching rows yields NULL, which leaves Transferred at 0.
                    If Not IsDBNull(rdr.Item("Transferred")) Then
                        Transferred = rdr.Item("Transferred")
                    End If
                    rdr.Close()
                    stocktransferConnection.Close()
                End If
            Catch ex As Exception
                ' Closing here covers a failure in Open or in the query. The caption identifies
                ' this constructor, so a reported error can be traced back to it.
                stocktransferConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString,
                    "clsMATransferList_New_1",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds a filtered history list from a WHERE clause assembled out of the flags and the
    ''' non-empty text filters. Rows come back newest TransferDate first, and an empty
    ''' VesselsConnectionString leaves the list empty without querying.
    ''' </summary>
    Sub New(ByVal VesselsConnectionString As String, ByVal ConnectionStringVessel As String, ByVal IsActive As Boolean, ByVal IsFiled As Boolean, ByVal IsCanceled As Boolean, ByVal WithDeleted As Boolean, ByVal TransferItemItemStamp As String, ByVal TransferNumber As String, ByVal TransferName As String, ByVal VesselName As String)

        Dim First As Boolean = True

        Dim stocktransferQuery As String = "SELECT * FROM MATransfers"
        Dim stocktransferWhere As String = ""
        Dim stocktransferItemStamp As String = ""
        Dim stocktransferNumber As String = ""
        Dim stocktransferName As String = ""
        Dim stocktransferVesselName As String = ""
        Dim stocktransferOrderBy As String = ""

        Dim IsAnotherTrue As Boolean = False

        If VesselsConnectionString <> "" Then

            Dim FirstTrue As Boolean = True

            ' First is always True here, so Case First matches WithDeleted = True and admits both
            ' deleted and non-deleted rows. Either branch starts the clause with WHERE, which lets
            ' every later fragment begin with AND.
            Select Case WithDeleted
                Case First
                    stocktransferWhere = " WHERE (TRA_IsDeleted='True' OR TRA_IsDeleted='False')"
                Case False
                    stocktransferWhere = " WHERE TRA_IsDeleted='False'"
            End Select

            ' The three status flags build one parenthesised OR group. FirstTrue records whether
            ' the opening "AND (" has been written yet, so the first set flag opens the group and
            ' any later ones append OR.
            If IsActive = True Then
                If FirstTrue = True Then
                    stocktransferWhere = stocktransferWhere + " AND (TRA_Status='Active'"
                    FirstTrue = False
                Else
                    stocktransferWhere = stocktransferWhere + " OR TRA_Status='Active'"
                End If
                IsAnotherTrue = True
            End If

            If IsFiled = True Then
                If FirstTrue = True Then
                    stocktransferWhere = stocktransferWhere + " AND (TRA_Status='Filed'"
                    FirstTrue = False
                Else
                    stocktransferWhere = stocktransferWhere + " OR TRA_Status='Filed'"
                End If
                IsAnotherTrue = True
            End If

            If IsCanceled = True Then
                If FirstTrue = True Then
                    stocktransferWhere = stocktransferWhere + " AND (TRA_Status='Canceled'"
                    FirstTrue = False
                Else
                    stocktransferWhere = stocktransferWhere + " OR TRA_Status='Canceled'"
                End If
                IsAnotherTrue = True
            End If

            ' Closes the group only if a flag opened it. Example: IsActive and IsCanceled set,
            ' IsFiled clear and WithDeleted False give WHERE TRA_IsDeleted='False' AND
            ' (TRA_Status='Active' OR TRA_Status='Canceled'). With no flag set, no status
            ' condition is added at all.
            If IsAnotherTrue = True Then
                stocktransferWhere = stocktransferWhere + ")"
            End If

            ' Each text filter is added only when non-empty, so an empty string means no filter on
            ' that column rather than a match on empty values. Note that TransferNumber filters
            ' the TRA_TransferItemNumber column.
            If TransferItemItemStamp <> "" Then
                stocktransferItemStamp = " AND TRA_TransferItemItemStamp=@TRA_TransferItemItemStamp"
            End If
            If TransferNumber <> "" Then
                stocktransferNumber = " AND TRA_TransferItemNumber=@TRA_TransferItemNumber"
            End If
            If TransferName <> "" Then
                stocktransferName = " AND TRA_TransferItemName=@TRA_TransferItemName"
            End If
            If VesselName <> "" Then
                stocktransferVesselName = " AND TRA_LocationVesselNameFrom=@TRA_LocationVesselNameFrom"
            End If

            Dim CS As String
            CS = VesselsConnectionString

            Dim stocktransferConnection As New SqlConnection(CS)
            ' Fragments are joined in a fixed order after the status group, each starting with
            ' AND. ORDER BY TRA_TransferDate DESC puts the most recent transfers first.
            Dim stocktransferCommand As New SqlCommand(stocktransferQuery + stocktransferWhere + stocktransferItemStamp + stocktransferNumber + stocktransferName + stocktransferVesselName + " ORDER BY TRA_TransferDate DESC", stocktransferConnection)

            ' All four parameters are always supplied, even when their clause was not appended.
            ' SQL Server accepts parameters that the statement text does not reference.
            stocktransferCommand.Parameters.AddWithValue("@TRA_TransferItemItemStamp", TransferItemItemStamp)
            stocktransferCommand.Parameters.AddWithValue("@TRA_TransferItemNumber", TransferNumber)
            stocktransferCommand.Parameters.AddWithValue("@TRA_TransferItemName", TransferName)
            stocktransferCommand.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", VesselName)

            Try
                stocktransferConnection.Open()
                Dim rdr As SqlDataReader = stocktransferCommand.ExecuteReader()
                Do While rdr.Read()
                    ' The With block runs after the clsMATransfer constructor, so the row's column
                    ' values replace anything that constructor set for the same properties. String
                    ' columns go through ToString, while flags, dates and quantities are assigned
                    ' straight from the reader.
                    Dim stocktransferItem As New clsMATransfer(rdr("TRA_TransferItemItemStamp").ToString, frmZALVINIA.ZALVINIA.SystemLanguage, VesselsConnectionString, ConnectionStringVessel, VesselName, False) With {
                        .ItemStamp = rdr("TRA_ItemStamp").ToString,
                        .IsDeleted = rdr("TRA_IsDeleted"),
                        .Status = rdr("TRA_Status").ToString,
                        .TransferItemType = rdr("TRA_TransferItemType").ToString,
                        .TransferType = rdr("TRA_TransferType").ToString,
                        .LocationVesselNameFrom = rdr("TRA_LocationVesselNameFrom").ToString,
                        .LocationVesselDepartmentFrom = rdr("TRA_LocationVesselDepartmentFrom").ToString,
                        .LocationVesselNameTo = rdr("TRA_LocationVesselNameTo").ToString,
                        .LocationVesselDepartmentTo = rdr("TRA_LocationVesselDepartmentTo").ToString,
                        .TransferDate = rdr("TRA_TransferDate"),
                        .IsTransferReturnDate = rdr("TRA_IsTransferReturnDate"),
                        .ReturnDate = rdr("TRA_ReturnDate"),
                        .TransferItemItemStamp = rdr("TRA_TransferItemItemStamp").ToString,
                        .TransferItemNumber = rdr("TRA_TransferItemNumber").ToString,
                        .TransferItemName = rdr("TRA_TransferItemName").ToString,
                        .UnitItemStamp = rdr("TRA_UnitItemStamp").ToString,
                        .QuantityTransfered = rdr("TRA_QuantityTransfered"),
                        .QuantityReturned = rdr("TRA_QuantityReturned"),
                        .TransferUserSignature = rdr("TRA_TransferUserSignature").ToString,
                        .Remarks = rdr("TRA_Remarks").ToString,
                        .DateModified = rdr("TRA_DateModified"),
                        .VesselsConnectionString = VesselsConnectionString,
                        .ConnectionStringVessel = ConnectionStringVessel
                    }

                    Dim U As clsMAUnit = New clsMAUnit(True, stocktransferItem.UnitItemStamp, VesselsConnectionString)

                    ' UnitName is set only for Polish or English. For any other SystemLanguage
                    ' value it keeps whatever the clsMATransfer constructor left there.
                    Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                        Case "Polish"
                            stocktransferItem.UnitName = U.UnitTitle
                        Case "English"
                            stocktransferItem.UnitName = U.UnitTitleEng
                    End Select

                    ' Each Add raises a ListChanged notification, so bound controls update as the
                    ' rows load.
                    Me.Add(stocktransferItem)
                Loop

                rdr.Close()
                stocktransferConnection.Close()

            Catch ex As Exception
                ' On failure the connection is closed and the error is shown. Rows added before
                ' the failure stay in the list, so the caller gets a partial result rather than an
                ' exception.
                stocktransferConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString,
                    "clsMATransferList_New_2",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Lists overdue loans from one vessel and department: active, non-deleted transfers that have
    ''' a return date at or before the server's current time. An empty connection string makes Open
    ''' fail inside the Try, which yields an empty list and a message box.
    ''' </summary>
    Sub New(ByVal VesselsConnectionString As String, ByVal ConnectionStringVessel As String, ByVal VesselName As String, ByVal Department As String, ByVal OverDueOnly As Boolean)

        ' GETDATE() is evaluated on the database server, so overdue status follows the server
        ' clock rather than the client's, and a ReturnDate equal to the current moment already
        ' counts. Vessel and department must both match exactly.
        Dim stocktransferQuery As String = "SELECT * FROM MATransfers" _
            & " WHERE TRA_IsDeleted='False' AND TRA_Status='Active'" _
            & " AND TRA_LocationVesselNameFrom=@TRA_LocationVesselNameFrom" _
            & " AND TRA_LocationVesselDepartmentFrom=@TRA_LocationVesselDepartmentFrom" _
            & " AND TRA_IsTransferReturnDate='True' AND TRA_ReturnDate<=GETDATE()"

        Dim CS As String
        CS = VesselsConnectionString

        Dim stocktransferConnection As New SqlConnection(CS)
        Dim stocktransferCommand As New SqlCommand(stocktransferQuery, stocktransferConnection)

        stocktransferCommand.Parameters.AddWithValue("@TRA_LocationVesselNameFrom", VesselName)
        stocktransferCommand.Parameters.AddWithValue("@TRA_LocationVesselDepartmentFrom", Department)

        Try
            stocktransferConnection.Open()
            Dim rdr As SqlDataReader = stocktransferCommand.ExecuteReader()
            Do While rdr.Read()
                ' Uses the same column-to-property mapping as the filtered-list constructor, so
                ' any column change in MATransfers has to be applied in both places.
                Dim stocktransferItem As New clsMATransfer(rdr("TRA_TransferItemItemStamp").ToString, frmZALVINIA.ZALVINIA.SystemLanguage, VesselsConnectionString, ConnectionStringVessel, VesselName, False) With {
                        .ItemStamp = rdr("TRA_ItemStamp").ToString,
                        .IsDeleted = rdr("TRA_IsDeleted"),
                        .Status = rdr("TRA_Status").ToString,
                        .TransferItemType = rdr("TRA_TransferItemType").ToString,
                        .TransferType = rdr("TRA_TransferType").ToString,
                        .LocationVesselNameFrom = rdr("TRA_LocationVesselNameFrom").ToString,
                        .LocationVesselDepartmentFrom = rdr("TRA_LocationVesselDepartmentFrom").ToString,
                        .LocationVesselNameTo = rdr("TRA_LocationVesselNameTo").ToString,
                        .LocationVesselDepartmentTo = rdr("TRA_LocationVesselDepartmentTo").ToString,
                        .TransferDate = rdr("TRA_TransferDate"),
                        .IsTransferReturnDate = rdr("TRA_IsTransferReturnDate"),
                        .ReturnDate = rdr("TRA_ReturnDate"),
                        .TransferItemItemStamp = rdr("TRA_TransferItemItemStamp").ToString,
                        .TransferItemNumber = rdr("TRA_TransferItemNumber").ToString,
                        .TransferItemName = rdr("TRA_TransferItemName").ToString,
                        .UnitItemStamp = rdr("TRA_UnitItemStamp").ToString,
                        .QuantityTransfered = rdr("TRA_QuantityTransfered"),
                        .QuantityReturned = rdr("TRA_QuantityReturned"),
                        .TransferUserSignature = rdr("TRA_TransferUserSignature").ToString,
                        .Remarks = rdr("TRA_Remarks").ToString,
                        .DateModified = rdr("TRA_DateModified"),
                        .VesselsConnectionString = VesselsConnectionString,
                        .ConnectionStringVessel = ConnectionStringVessel
                    }

                Dim U As clsMAUnit = New clsMAUnit(True, stocktransferItem.UnitItemStamp, VesselsConnectionString)

                Select Case frmZALVINIA.ZALVINIA.SystemLanguage
                    Case "Polish"
                        stocktransferItem.UnitName = U.UnitTitle
                    Case "English"
                        stocktransferItem.UnitName = U.UnitTitleEng
                End Select

                Me.Add(stocktransferItem)
            Loop

            rdr.Close()
            stocktransferConnection.Close()

        Catch ex As Exception
            ' Same failure handling as the other constructors, under a caption unique to this one.
            ' Any rows already read stay in the list.
            stocktransferConnection.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString,
                "clsMATransferList_New_3",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try

    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call, so repeated calls skip the disposing branch.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If
        End If

        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Public IDisposable entry point: disposes with disposing = True, then tells the garbage
    ''' collector not to run a finalizer for this instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
