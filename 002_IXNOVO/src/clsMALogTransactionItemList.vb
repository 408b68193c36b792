' Loads rows of the MALogTransactions table into a bindable list of clsMALogTransactionItem
' objects, one object per row. Its three loading constructors differ mainly in the SQL they run.
' The seven-argument constructor also builds a stock summary for one component: it totals
' deliveries ('D') and consumptions ('C') dated before the start date into an opening balance,
' loads the rows inside the date range, then totals those rows. Each database step opens the
' connection, reads, and closes it. On an exception it shows the message in a DevExpress box
' instead of rethrowing, so callers get a partly filled or empty list. Find runs a separate text
' search and returns item stamps only.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports EvvotraZIP


''' <summary>
''' Because it derives from BindingList, every Add in the constructors raises ListChanged, so a grid
''' bound to an instance sees the rows as they are added.
''' </summary>
Public Class clsMALogTransactionItemList
    Inherits BindingList(Of clsMALogTransactionItem)
    Implements IDisposable

    Private disposedValue As Boolean = False        ' To detect redundant calls
    Private myTransaction As clsMALogTransactionItem

    ''' <summary>
    ''' These summary fields are filled only by the seven-argument constructor; the other
    ''' constructors leave them at "" and 0.
    ''' </summary>
    Public ComponentNumber As String = ""
    Public ComponentTitle As String = ""
    Public ComponentUnit As String = ""
    Public InitialQuantity As Integer = 0
    Public ConsumedQuantity As Integer = 0
    Public DeliveredQuantity As Integer = 0
    Public FinalQuantity As Integer = 0

#Region "Sub New"

    ''' <summary>
    ''' Gives an empty list that the caller fills with Add; no database access.
    ''' </summary>
    Public Sub New()

    End Sub

    'Baza trenutna
    Public Sub New(DatabaseConnectionString As String)
        ' VB compares Nothing as equal to "", so both an empty and a Nothing connection string
        ' skip loading and leave the list empty with no message.
        If DatabaseConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(DatabaseConnectionString)
            Dim strSQL As String = "SELECT * FROM MALogTransactions ORDER BY MAT_DateTime DESC"
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader
                Do While sqlReader.Read()
                    ' Each item receives the same connection string as the list.
                    Dim newTransaction As New clsMALogTransactionItem(DatabaseConnectionString)
                    ' DBNull.ToString returns "", so NULLs in the text columns become empty
                    ' strings.
                    newTransaction.ItemStamp = sqlReader.Item("MAT_ItemStamp").ToString
                    newTransaction.ComponentNumber = sqlReader.Item("MAT_ComponentNumber").ToString
                    newTransaction.ComponentTitle = sqlReader.Item("MAT_ComponentTitle").ToString
                    newTransaction.CodeNumber = sqlReader.Item("MAT_CodeNumber").ToString
                    ' CDate, CInt, CSng and CBool throw on a DBNull value, so a NULL in one of
                    ' these columns ends the loop in the Catch below, and the rows added before it
                    ' stay in the list.
                    newTransaction.DateTime = CDate(sqlReader.Item("MAT_DateTime"))
                    newTransaction.Operation = sqlReader.Item("MAT_Operation").ToString
                    newTransaction.Quantity = CInt(sqlReader.Item("MAT_Quantity"))
                    newTransaction.Unit = sqlReader.Item("MAT_Unit").ToString
                    newTransaction.RequisitionOrder = sqlReader.Item("MAT_RequisitionOrder").ToString
                    newTransaction.Invoice = sqlReader.Item("MAT_Invoice").ToString
                    newTransaction.Remarks = sqlReader.Item("MAT_Remarks").ToString
                    newTransaction.LogUserName = sqlReader.Item("MAT_LogUserName").ToString
                    newTransaction.LogUserPosition = sqlReader.Item("MAT_LogUserPosition").ToString
                    newTransaction.CurrencyDefault = sqlReader.Item("MAT_CurrencyDefault").ToString
                    newTransaction.CurrencyDelivery = sqlReader.Item("MAT_CurrencyDelivery").ToString
                    newTransaction.DeliveryUnitValue = CSng(sqlReader.Item("MAT_DeliveryUnitValue"))
                    newTransaction.OperationPlace = sqlReader.Item("MAT_OperationPlace").ToString
                    newTransaction.DelivererName = sqlReader.Item("MAT_DelivererName").ToString
                    newTransaction.IsInventarisation = CBool(sqlReader.Item("MAT_IsInventarisation"))
                    newTransaction.ROIItemStamp = sqlReader.Item("MAT_ROIItemStamp").ToString
                    newTransaction.IsTransfer = CBool(sqlReader.Item("MAT_IsTransfer"))
                    newTransaction.TransferItemStamp = sqlReader.Item("MAT_TransferItemStamp").ToString
                    Me.Add(newTransaction)
                Loop
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                ' The error is shown to the user and swallowed; the constructor still returns
                ' normally.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    'Baza trenutna + po komponenti + po narudzbenici
    Public Sub New(PartConsumableNumber As String, OrderNumber As String, DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(DatabaseConnectionString)
            Dim strSQL As String = ""
            ' Query choice, traced: ("", "") keeps this unfiltered query, because neither inner If
            ' below fires. ("P1", "") filters by component, ("", "R7") by requisition order, and
            ' ("P1", "R7") by both.
            If PartConsumableNumber = "" And OrderNumber = "" Then
                strSQL = "SELECT * FROM MALogTransactions ORDER BY MAT_DateTime DESC"
            End If
            If PartConsumableNumber <> "" And OrderNumber <> "" Then
                strSQL = "SELECT * FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_RequisitionOrder=@MAT_RequisitionOrder ORDER BY MAT_DateTime DESC"
            Else
                If PartConsumableNumber <> "" Then
                    strSQL = "SELECT * FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber ORDER BY MAT_DateTime DESC"
                End If
                If OrderNumber <> "" Then
                    strSQL = "SELECT * FROM MALogTransactions WHERE MAT_RequisitionOrder=@MAT_RequisitionOrder ORDER BY MAT_DateTime DESC"
                End If
            End If
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            ' Both parameters are bound whichever query was chosen; a query text that does not
            ' mention one of them simply leaves it unused.
            sqlCommand.Parameters.AddWithValue("@MAT_ComponentNumber", PartConsumableNumber)
            sqlCommand.Parameters.AddWithValue("@MAT_RequisitionOrder", OrderNumber)
            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader
                Do While sqlReader.Read()
                    Dim newTransaction As New clsMALogTransactionItem(DatabaseConnectionString)
                    newTransaction.ItemStamp = sqlReader.Item("MAT_ItemStamp").ToString
                    newTransaction.ComponentNumber = sqlReader.Item("MAT_ComponentNumber").ToString
                    newTransaction.ComponentTitle = sqlReader.Item("MAT_ComponentTitle").ToString
                    newTransaction.CodeNumber = sqlReader.Item("MAT_CodeNumber").ToString
                    newTransaction.DateTime = CDate(sqlReader.Item("MAT_DateTime"))
                    newTransaction.Operation = sqlReader.Item("MAT_Operation").ToString
                    newTransaction.Quantity = CInt(sqlReader.Item("MAT_Quantity"))
                    newTransaction.Unit = sqlReader.Item("MAT_Unit").ToString
                    newTransaction.RequisitionOrder = sqlReader.Item("MAT_RequisitionOrder").ToString
                    newTransaction.Invoice = sqlReader.Item("MAT_Invoice").ToString
                    newTransaction.Remarks = sqlReader.Item("MAT_Remarks").ToString
                    newTransaction.LogUserName = sqlReader.Item("MAT_LogUserName").ToString
                    newTransaction.LogUserPosition = sqlReader.Item("MAT_LogUserPosition").ToString
                    newTransaction.CurrencyDefault = sqlReader.Item("MAT_CurrencyDefault").ToString
                    newTransaction.CurrencyDelivery = sqlReader.Item("MAT_CurrencyDelivery").ToString
                    newTransaction.DeliveryUnitValue = CSng(sqlReader.Item("MAT_DeliveryUnitValue"))
                    newTransaction.OperationPlace = sqlReader.Item("MAT_OperationPlace").ToString
                    newTransaction.DelivererName = sqlReader.Item("MAT_DelivererName").ToString
                    newTransaction.IsInventarisation = CBool(sqlReader.Item("MAT_IsInventarisation"))
                    newTransaction.ROIItemStamp = sqlReader.Item("MAT_ROIItemStamp").ToString
                    newTransaction.IsTransfer = CBool(sqlReader.Item("MAT_IsTransfer"))
                    newTransaction.TransferItemStamp = sqlReader.Item("MAT_TransferItemStamp").ToString
                    Me.Add(newTransaction)
                Loop
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    'Baza trenutna - po komponenti
    Public Sub New(PartNumber As String, SelectedUsers As ArrayList, DateFrom As Date, DateTo As Date, Language As String, DatabaseConnectionString As String, VesselsConnectionString As String)
        If DatabaseConnectionString <> "" Then
            ' The component header fields set just below come from this object, not from
            ' MALogTransactions.
            Dim MAComponentMA As New clsMAComponent(PartNumber, DatabaseConnectionString, True, VesselsConnectionString, Language, True, False)
            Dim sqlConnection As New SqlConnection(DatabaseConnectionString)
            Dim strSQL As String = ""

            ComponentNumber = MAComponentMA.ComponentNumber
            ComponentTitle = MAComponentMA.ComponentTitleUni
            ComponentUnit = MAComponentMA.Unit.UnitTitle

            'Layout table data
            Dim vDelivered As Integer = 0
            ' Sums delivered quantity strictly before DateFrom. SUM returns NULL when no row
            ' matches, which is why the reader value is checked against DBNull instead of being
            ' converted directly.
            strSQL = "SELECT SUM(MAT_Quantity) as DeliveredQuantity FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_Operation='D' AND MAT_DateTime<@MAT_DateTime"
            Dim sqlCommandD As New SqlCommand(strSQL, sqlConnection)
            sqlCommandD.Parameters.AddWithValue("@MAT_ComponentNumber", PartNumber)
            sqlCommandD.Parameters.AddWithValue("@MAT_DateTime", DateFrom)
            ' The same SqlConnection object is opened and closed once per query in turn; this
            ' works because a closed SqlConnection can be reopened.
            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommandD.ExecuteReader
                If sqlReader.Read Then
                    If sqlReader.Item("DeliveredQuantity") Is DBNull.Value Then
                        vDelivered = 0
                    Else
                        vDelivered = CInt(sqlReader.Item("DeliveredQuantity"))
                    End If

                End If
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                ' If this query fails, vDelivered stays 0 and the constructor carries on, so the
                ' opening balance is computed from the consumed sum alone.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
            Dim vConsumed As Integer = 0
            ' Uses the same strict "before DateFrom" cut as the delivery sum. A row dated exactly
            ' at DateFrom is therefore left out of the opening balance and picked up instead by
            ' the inclusive BETWEEN range query below.
            strSQL = "SELECT SUM(MAT_Quantity) as ConsumedQuantity FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_Operation='C' AND MAT_DateTime<@MAT_DateTime"
            Dim sqlCommandC As New SqlCommand(strSQL, sqlConnection)
            sqlCommandC.Parameters.AddWithValue("@MAT_ComponentNumber", PartNumber)
            sqlCommandC.Parameters.AddWithValue("@MAT_DateTime", DateFrom)
            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommandC.ExecuteReader
                If sqlReader.Read Then
                    If sqlReader.Item("ConsumedQuantity") Is DBNull.Value Then
                        vConsumed = 0
                    Else
                        vConsumed = CInt(sqlReader.Item("ConsumedQuantity"))
                    End If

                End If
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
            ' Opening balance, for example 50 delivered and 20 consumed before DateFrom gives
            ' InitialQuantity = 30; it can be negative if consumption exceeds delivery.
            InitialQuantity = vDelivered - vConsumed

            'varijanta B (uzima samo komponente koje se traze)
            strSQL = "SELECT * FROM MALogTransactions WHERE MAT_ComponentNumber=@MAT_ComponentNumber AND MAT_DateTime BETWEEN @MAT_DateTimeFrom AND @MAT_DateTimeTo"
            Dim strAddendum As String = ""
            ' SelectedUsers must not be Nothing, since Count is read outside any Try. An empty
            ' list adds no user filter, so rows from all users are loaded.
            If SelectedUsers.Count <> 0 Then
                Dim vFirstStep As Boolean = True
                strAddendum = " AND ("
                ' For two users this builds " AND (MAT_LogUserName=@MAT_LogUserName0 OR
                ' MAT_LogUserName=@MAT_LogUserName1)"; the suffix index must match the parameter
                ' names bound in the loop below.
                For i = 0 To SelectedUsers.Count - 1
                    If vFirstStep = True Then
                        strAddendum &= "MAT_LogUserName=@MAT_LogUserName" & i.ToString
                        vFirstStep = False
                    Else
                        strAddendum &= " OR MAT_LogUserName=@MAT_LogUserName" & i.ToString
                    End If
                Next
                strAddendum &= ")"
            End If
            ' Ascending date order here, unlike the descending order of the other constructors.
            strSQL = strSQL & strAddendum & " ORDER BY MAT_DateTime ASC"
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            sqlCommand.Parameters.AddWithValue("@MAT_ComponentNumber", PartNumber)
            sqlCommand.Parameters.AddWithValue("@MAT_DateTimeFrom", DateFrom)
            sqlCommand.Parameters.AddWithValue("@MAT_DateTimeTo", DateTo)
            ' Each user name is passed as a parameter, not spliced into the SQL text; parameter k
            ' pairs with the placeholder numbered k above.
            For k = 0 To SelectedUsers.Count - 1
                sqlCommand.Parameters.AddWithValue("@MAT_LogUserName" & k.ToString, SelectedUsers(k).ToString)
            Next

            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader
                Do While sqlReader.Read()
                    Dim newTransaction As New clsMALogTransactionItem(DatabaseConnectionString)
                    newTransaction.ItemStamp = sqlReader.Item("MAT_ItemStamp").ToString
                    newTransaction.ComponentNumber = sqlReader.Item("MAT_ComponentNumber").ToString
                    newTransaction.ComponentTitle = sqlReader.Item("MAT_ComponentTitle").ToString
                    newTransaction.CodeNumber = sqlReader.Item("MAT_CodeNumber").ToString
                    newTransaction.DateTime = CDate(sqlReader.Item("MAT_DateTime"))
                    newTransaction.Operation = sqlReader.Item("MAT_Operation").ToString
                    newTransaction.Quantity = CInt(sqlReader.Item("MAT_Quantity"))
                    newTransaction.Unit = sqlReader.Item("MAT_Unit").ToString
                    newTransaction.RequisitionOrder = sqlReader.Item("MAT_RequisitionOrder").ToString
                    newTransaction.Invoice = sqlReader.Item("MAT_Invoice").ToString
                    newTransaction.Remarks = sqlReader.Item("MAT_Remarks").ToString
                    newTransaction.LogUserName = sqlReader.Item("MAT_LogUserName").ToString
                    newTransaction.LogUserPosition = sqlReader.Item("MAT_LogUserPosition").ToString
                    newTransaction.CurrencyDefault = sqlReader.Item("MAT_CurrencyDefault").ToString
                    newTransaction.CurrencyDelivery = sqlReader.Item("MAT_CurrencyDelivery").ToString
                    newTransaction.DeliveryUnitValue = CSng(sqlReader.Item("MAT_DeliveryUnitValue"))
                    newTransaction.OperationPlace = sqlReader.Item("MAT_OperationPlace").ToString
                    newTransaction.DelivererName = sqlReader.Item("MAT_DelivererName").ToString
                    newTransaction.IsInventarisation = CBool(sqlReader.Item("MAT_IsInventarisation"))
                    newTransaction.ROIItemStamp = sqlReader.Item("MAT_ROIItemStamp").ToString
                    newTransaction.IsTransfer = CBool(sqlReader.Item("MAT_IsTransfer"))
                    newTransaction.TransferItemStamp = sqlReader.Item("MAT_TransferItemStamp").ToString
                    Me.Add(newTransaction)
                Loop
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If


        ' Runs even when the connection string is empty or a query failed; in that case the list
        ' holds only what was loaded, possibly nothing. Operations other than "C" and "D" fall
        ' through the Select Case and do not affect the totals.
        For i = 0 To Me.Count - 1
            With Me(i)
                Select Case .Operation
                    Case "C"
                        ConsumedQuantity += .Quantity
                    Case "D"
                        DeliveredQuantity += .Quantity

                End Select
            End With
        Next
        ' Continuing the example: InitialQuantity 30, with in-range deliveries of 10 and
        ' consumptions of 5, gives FinalQuantity = 30 + 10 - 5 = 35.
        FinalQuantity = InitialQuantity + DeliveredQuantity - ConsumedQuantity

    End Sub

#End Region

    'Searching
    Public Function Find(StringToFind As String, VesselConnectionString As String) As ArrayList
        ' Neither reads nor changes the items in this list. It returns the MAT_ItemStamp of every
        ' row where any of eight text columns contains StringToFind, newest first. An empty
        ' connection string returns an empty ArrayList, and on an error it returns the stamps
        ' collected so far.
        Dim strVesselConnectionString As String = VesselConnectionString
        Dim myArray As New ArrayList
        If strVesselConnectionString <> "" Then
            Dim sqlConnection As New SqlConnection(strVesselConnectionString)
            Dim strSQL As String = "SELECT MAT_ItemStamp FROM MALogTransactions WHERE (MAT_ComponentNumber LIKE @Description OR MAT_ComponentTitle LIKE @Description OR MAT_CodeNumber LIKE @Description OR MAT_RequisitionOrder LIKE @Description OR MAT_Invoice LIKE @Description OR MAT_Remarks LIKE @Description OR MAT_LogUserName LIKE @Description OR MAT_DelivererName LIKE @Description) ORDER BY MAT_DateTime DESC"
            Dim sqlCommand As New SqlCommand(strSQL, sqlConnection)
            ' The search text is wrapped as "%text%", so "ab" matches "xaby". Any % or _ typed by
            ' the user keeps its LIKE wildcard meaning, and an empty search becomes "%%", which
            ' matches any non-NULL value in those columns.
            sqlCommand.Parameters.AddWithValue("@Description", "%" & StringToFind & "%")
            Try
                sqlConnection.Open()
                Dim sqlReader As SqlDataReader = sqlCommand.ExecuteReader
                Do While sqlReader.Read()
                    ' Rows with a NULL stamp are skipped, so the returned list can be shorter than
                    ' the number of matching rows.
                    If Not (sqlReader.Item("MAT_ItemStamp") Is DBNull.Value) Then
                        myArray.Add(sqlReader.Item("MAT_ItemStamp").ToString)
                    End If
                Loop
                sqlReader.Close()
                sqlConnection.Close()
            Catch ex As Exception
                sqlConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogTransactionItemList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
        Return myArray
    End Function


    ''' <summary>
    ''' Only records that disposal happened. Repeated calls leave the object in the same state, and
    ''' the loaded items are not cleared.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region
End Class
