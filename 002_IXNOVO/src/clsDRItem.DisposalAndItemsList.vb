' Loads, exports, numbers and tears down daily report items and their child collections.
' clsDRItem's ExportAsNew sends each child collection's entries through their own ExportAsNew.
' funFixCount asks the DRItems table for the next Count under the item's owner number, and
' funFixWeatherFactor turns the sea state, wind force and hull direction fields into one rounded
' correction. clsDRItems fills a SortedList of clsDRItem objects from DRItems rows, with a
' different filter and key in each constructor. DisposeMe on either class walks down the children
' before marking the object disposed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class clsDRItem
    Implements IDisposable


    'Old method to export a Daily Report's item as new
    Public Sub ExportAsNew()
        ' The logger is built with the item's stamp and mode "N", and gets the shared form's
        ' system database and this item's connection string.
        Dim ExportLogger As New clsExportLogger("_clsExDRItem", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "") '=== !A new Export Logger object was created

        ' The logger entry is updated before any child export runs, so it exists even if a later
        ' child export throws and stops the loop.
        ExportLogger.UpdateNewEntry(False)
        'Export old DRItems Child Tables' content as new
        '===== FUELS OPERATIONS
        For FuelsOperationCount = 0 To FuelsOperations.FuelsOperations.Count - 1
            ' Entries are visited by index through ElementAt, which follows the SortedList's key
            ' order, so children export in key order within each collection. The collections
            ' themselves go in the fixed order below: fuels, oils, cargo discharging, cargo
            ' loading, stoppages.
            FuelsOperations.FuelsOperations.ElementAt(FuelsOperationCount).Value.ExportAsNew()
        Next
        '===== FUELS DELIVERIES
        For FuelsDeliveriesCount = 0 To FuelsDeliveries.FuelsDeliveries.Count - 1
            FuelsDeliveries.FuelsDeliveries.ElementAt(FuelsDeliveriesCount).Value.ExportAsNew()
        Next
        '===== FUELS SURVEYS
        For FuelsSurveysCount = 0 To FuelsSurveys.FuelsSurveys.Count - 1
            FuelsSurveys.FuelsSurveys.ElementAt(FuelsSurveysCount).Value.ExportAsNew()
        Next
        '===== OILS OPERATIONS
        For OilsOperationCount = 0 To OilsOperations.OilsOperations.Count - 1
            OilsOperations.OilsOperations.ElementAt(OilsOperationCount).Value.ExportAsNew()
        Next
        '===== OILS DELIVERIES
        For OilsDeliveriesCount = 0 To OilsDeliveries.OilsDeliveries.Count - 1
            OilsDeliveries.OilsDeliveries.ElementAt(OilsDeliveriesCount).Value.ExportAsNew()
        Next
        '===== OILS SURVEYS
        For OilsSurveysCount = 0 To OilsSurveys.OilsSurveys.Count - 1
            OilsSurveys.OilsSurveys.ElementAt(OilsSurveysCount).Value.ExportAsNew()
        Next
        '===== CARGO DISCHARGING OPERATION
        For L = 0 To CargoDischargingOperation.CargosOperations.Count - 1
            CargoDischargingOperation.CargosOperations.ElementAt(L).Value.ExportAsNew()
        Next
        '===== CARGO LOADING OPERATION
        For L = 0 To CargoLoadingOperation.CargosOperations.Count - 1
            CargoLoadingOperation.CargosOperations.ElementAt(L).Value.ExportAsNew()
        Next
        '===== DR STOPPAGES
        For L = 0 To Stoppages.DRStoppages.Count - 1
            Stoppages.DRStoppages.ElementAt(L).Value.ExportAsNew()
        Next
    End Sub

    ''' <summary>
    ''' Gives the next Count for a new item under _OwnerNumber: one more than the highest Count
    ''' stored for that owner. For example, stored counts 1, 2 and 5 give 6, and an owner with no
    ''' rows gives 1.
    ''' </summary>
    Private Function funFixCount() As Integer
        ' Stays at the Integer default of 0 when the connection string is empty or the query
        ' throws, so callers get 0 in those cases.
        Dim LastDRItemCount As Integer

        If _ConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(_ConnectionString)
            ' Sorting by Count descending puts the highest Count in the first row, which is the
            ' only row read below.
            Dim SQL As String = "SELECT OwnerNumber, Count FROM DRItems WHERE OwnerNumber=@OwnerNumber ORDER BY Count DESC"
            Dim SQLQuery As New SqlCommand(SQL, SQLConnection)
            SQLQuery.Parameters.AddWithValue("@OwnerNumber", _OwnerNumber)

            Try
                SQLConnection.Open()
                Dim SQLResultSet As SqlDataReader
                SQLResultSet = SQLQuery.ExecuteReader
                If SQLResultSet.Read Then
                    ' A null Count in the top row gives 0, not 1.
                    If SQLResultSet("Count") Is DBNull.Value Then
                        LastDRItemCount = 0
                    Else
                        LastDRItemCount = CInt(SQLResultSet("Count")) + 1
                    End If
                Else
                    LastDRItemCount = 1
                End If
            Catch EX As Exception
                ' The error is only shown and not rethrown, so the method still returns, with
                ' LastDRItemCount possibly still 0.
                XtraMessageBox.Show(EX.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The reader is never closed explicitly and is released when the connection closes
                ' here.
                SQLConnection.Close()
            End Try
        End If

        Return LastDRItemCount
    End Function


    ''' <summary>
    ''' Multiplies three factors and rounds the product to one decimal place. The factors are a base
    ''' value chosen by sea state, a severity ratio comparing wind force to sea state, and a sign
    ''' and weight chosen by hull direction. For example, sea state 4, wind force 6 and direction
    ''' "F" give 1.0 × (1 + 2/8) × -2 = -2.5.
    ''' </summary>
    Private Function funFixWeatherFactor() As Single
        ' All three factors start at 0, so any sea state or hull direction not listed below makes
        ' the whole product 0.
        Dim WeatherCorrection As Single = 0
        Dim SeverityCorrection As Single = 0
        Dim HullDirCorrection As Single = 0

        Select Case _WeatherSeaState
            ' Sea state -1 matches but sets nothing, so it yields 0 like an unlisted value.
            Case -1
            Case 0
                WeatherCorrection = 0.05
                ' The 0.5 shift keeps the divisor at 1 instead of 0 for sea state 0. Wind force 2,
                ' for example, gives 1 + 2.5/1 = 3.5.
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState + 0.5) / (2 * (_WeatherSeaState + 0.5)))
            Case 1
                WeatherCorrection = 0.15
                ' For sea states 1 to 12, severity is 1 plus half the relative excess of wind
                ' force over sea state. It equals 1 when they match, and falls below 1 when the
                ' wind force is lower.
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 2
                WeatherCorrection = 0.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 3
                WeatherCorrection = 0.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 4
                WeatherCorrection = 1.0
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 5
                WeatherCorrection = 1.0
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 6
                WeatherCorrection = 1.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 7
                WeatherCorrection = 1.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 8
                WeatherCorrection = 2
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 9
                WeatherCorrection = 2.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 10
                WeatherCorrection = 3.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 11
                WeatherCorrection = 4.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
            Case 12
                WeatherCorrection = 5.5
                SeverityCorrection = 1 + CSng((_WeatherWindForce - _WeatherSeaState) / (2 * _WeatherSeaState))
        End Select

        Select Case _WeatherHullDirection
            ' Directions starting with F, plus "-", "P" and "S", give negative factors. Those
            ' starting with A give positive ones.
            Case "-"
                HullDirCorrection = -0.5
            Case "F"
                HullDirCorrection = -2
            Case "FP"
                HullDirCorrection = -1
            Case "FS"
                HullDirCorrection = -1
            Case "P"
                HullDirCorrection = -0.5
            Case "S"
                HullDirCorrection = -0.5
            Case "AP"
                HullDirCorrection = 0.4
            Case "AS"
                HullDirCorrection = 0.4
            Case "A"
                HullDirCorrection = 0.8
        End Select

        ' Math.Round uses its default midpoint rule, and the rounded value is narrowed back to
        ' Single on return.
        Return Math.Round(WeatherCorrection * SeverityCorrection * HullDirCorrection, 1)
    End Function


#Region "   //=== MANAGEMENT METHODS"
    ''' <summary>
    ''' Tears down every child holder in turn. Each step is wrapped in its own empty Try, so a child
    ''' that is already Nothing or fails to dispose does not stop the remaining steps.
    ''' </summary>
    Public Sub DisposeMe()
        ' sub engine devices matrix
        Try
            ' The engines matrix only gets Dispose. The other children below get DisposeMe first
            ' and then Dispose.
            Me.EnginesMatrix.Dispose()
        Catch ex As Exception

        End Try
        ' Clearing the field after disposal means a second DisposeMe call hits Nothing here, and
        ' the empty Catch blocks absorb that.
        Me.EnginesMatrix = Nothing

        ' sub fuels matrix
        Try
            Me.FuelsMatrix.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.FuelsMatrix.Dispose()
        Catch ex As Exception

        End Try
        Me.FuelsMatrix = Nothing

        ' sub oils matrix
        Try
            Me.OilsMatrix.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.OilsMatrix.Dispose()
        Catch ex As Exception

        End Try
        Me.OilsMatrix = Nothing

        ' sub cargoes matrix
        Try
            Me.CargoesMatrix.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.CargoesMatrix.Dispose()
        Catch ex As Exception

        End Try
        Me.CargoesMatrix = Nothing

        ' sub documents enclosed collection
        Try
            Me.DocumentsEnclosed.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.DocumentsEnclosed.Dispose()
        Catch ex As Exception

        End Try
        Me.DocumentsEnclosed = Nothing


        ' sub fuels operations
        Try
            Me.FuelsOperations.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.FuelsOperations.Dispose()
        Catch ex As Exception

        End Try
        Me.FuelsOperations = Nothing

        ' sub fuels delivery
        Try
            Me.FuelsDeliveries.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.FuelsDeliveries.Dispose()
        Catch ex As Exception

        End Try
        Me.FuelsDeliveries = Nothing

        ' sub fuels surveys
        Try
            Me.FuelsSurveys.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.FuelsSurveys.Dispose()
        Catch ex As Exception

        End Try
        Me.FuelsSurveys = Nothing

        ' sub oils operations
        Try
            Me.OilsOperations.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.OilsOperations.Dispose()
        Catch ex As Exception

        End Try
        Me.OilsOperations = Nothing

        ' sub oils delivery
        Try
            Me.OilsDeliveries.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.OilsDeliveries.Dispose()
        Catch ex As Exception

        End Try
        Me.OilsDeliveries = Nothing

        ' sub oils surveys
        Try
            Me.OilsSurveys.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.OilsSurveys.Dispose()
        Catch ex As Exception

        End Try
        Me.OilsSurveys = Nothing

        ' sub cargoes discharging operation
        Try
            Me.CargoDischargingOperation.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.CargoDischargingOperation.Dispose()
        Catch ex As Exception

        End Try
        Me.CargoDischargingOperation = Nothing


        ' sub cargoes loading operation
        Try
            Me.CargoLoadingOperation.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.CargoLoadingOperation.Dispose()
        Catch ex As Exception

        End Try
        Me.CargoLoadingOperation = Nothing


        ' sub dr stoppages
        Me.Dispose()
        ' Unlike the other children, Stoppages is disposed but not set to Nothing.
        Try
            Me.Stoppages.DisposeMe()
        Catch ex As Exception

        End Try
        Try
            Me.Stoppages.Dispose()
        Catch ex As Exception

        End Try
    End Sub

#Region "IDisposable Support"

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No resources are released here. The method only records that disposal happened, and
        ' repeat calls leave the flag True.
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
        ' Keeps the finalizer from running for this object once Dispose has been called.
        GC.SuppressFinalize(Me)
    End Sub

#End Region


#End Region
End Class


''' <summary>
''' Holds a set of clsDRItem objects loaded from the DRItems table. Each one is keyed by a string,
''' and the SortedList orders the items by that key, not by the SQL ORDER BY.
''' </summary>
Public Class clsDRItems
    Implements IDisposable

    ''' <summary>
    ''' SortedList.Add throws on a duplicate key. In the loading constructors, that exception lands
    ''' in the catch block and stops loading, leaving the items added so far.
    ''' </summary>
    Public DRItemsCollection As New SortedList(Of String, clsDRItem)

    Private _ConnectionString As String
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

#Region "CONSTRUCTORS"
    ''' <summary>
    ''' Sets only the connection string and leaves the collection empty for the caller to fill.
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String)
        _ConnectionString = DatabaseConnectionString
    End Sub

    ''' <summary>
    ''' Loads items for every owner number at or above DRNumber, not just equal to it. Each item is
    ''' keyed by its owner number followed by its Count formatted through modCom.NumExtender.
    ''' </summary>
    Public Sub New(DRNumber As String, LoadDeleted As Boolean, DatabaseConnectionString As String)
        _ConnectionString = DatabaseConnectionString

        ' An empty connection string skips loading entirely and leaves the collection empty.
        If _ConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(_ConnectionString)
            Dim SQL = ""

            ' With LoadDeleted False, rows whose IsDeleted is the string 'False' are kept. With
            ' True, the IsDeleted filter is dropped.
            Select Case LoadDeleted
                Case False
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems WHERE OwnerNumber>=@OwnerNumber AND IsDeleted='False' ORDER BY Count ASC"
                Case True
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems WHERE OwnerNumber>=@OwnerNumber ORDER BY Count ASC"
            End Select
            Dim SQLQuery As New SqlCommand(SQL, SQLConnection)
            SQLQuery.Parameters.AddWithValue("@OwnerNumber", DRNumber)

            Try
                SQLConnection.Open()
                Dim SQLResultSet As SqlDataReader
                SQLResultSet = SQLQuery.ExecuteReader
                If SQLResultSet.Read Then
                    ' The first row is added before the loop, and the loop then reads the rest.
                    ' This covers every row, and covers none when the result is empty.
                    DRItemsCollection.Add((SQLResultSet("OwnerNumber").ToString() + modCom.NumExtender(SQLResultSet("Count").ToString(), 3)), New clsDRItem(SQLResultSet("ItemStamp").ToString(), _ConnectionString, False, LoadDeleted))
                    Do While SQLResultSet.Read
                        DRItemsCollection.Add((SQLResultSet("OwnerNumber").ToString() + modCom.NumExtender(SQLResultSet("Count").ToString(), 3)), New clsDRItem(SQLResultSet("ItemStamp").ToString(), _ConnectionString, False, LoadDeleted))
                    Loop
                End If
                SQLResultSet.Close()
                SQLConnection.Close()
            Catch EX As Exception
                ' The connection is closed on every path, and the error is shown and
                ' not rethrown, so the caller gets a partly filled or empty collection.
                XtraMessageBox.Show(EX.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads only the items whose owner number equals DRNumber, each keyed by its ItemStamp. The
    ''' collection ends up in stamp text order, not Count order.
    ''' </summary>
    Public Sub New(DRNumber As String, DatabaseConnectionString As String, Optional LoadDeleted As Boolean = False)
        _ConnectionString = DatabaseConnectionString

        If _ConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(_ConnectionString)
            Dim SQL = ""

            Select Case LoadDeleted
                Case False
                    SQL = "SELECT ItemStamp FROM DRItems WHERE OwnerNumber=@OwnerNumber AND IsDeleted='False' ORDER BY Count ASC"
                Case True
                    SQL = "SELECT ItemStamp FROM DRItems WHERE OwnerNumber=@OwnerNumber ORDER BY Count ASC"
            End Select
            Dim SQLQuery As New SqlCommand(SQL, SQLConnection)
            SQLQuery.Parameters.AddWithValue("@OwnerNumber", DRNumber)

            Try
                SQLConnection.Open()
                Dim SQLResultSet As SqlDataReader
                SQLResultSet = SQLQuery.ExecuteReader
                If SQLResultSet.Read Then
                    DRItemsCollection.Add(SQLResultSet("ItemStamp").ToString(), New clsDRItem(SQLResultSet("ItemStamp").ToString(), _ConnectionString, False, LoadDeleted))
                    Do While SQLResultSet.Read
                        DRItemsCollection.Add(SQLResultSet("ItemStamp").ToString(), New clsDRItem(SQLResultSet("ItemStamp").ToString(), _ConnectionString, False, LoadDeleted))
                    Loop
                End If
                SQLResultSet.Close()
                SQLConnection.Close()
            Catch EX As Exception
                XtraMessageBox.Show(EX.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads items for all owner numbers, with the same owner number plus formatted Count key as
    ''' the DRNumber constructor. Each item is built through the clsDRItem overload that takes a
    ''' Boolean first, which also differs from the other constructors.
    ''' </summary>
    Public Sub New(DatabaseConnectionString As String, LoadDeleted As Boolean)
        _ConnectionString = DatabaseConnectionString

        If _ConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(_ConnectionString)
            Dim SQL = ""

            Select Case LoadDeleted
                Case False
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems WHERE IsDeleted='False' ORDER BY OwnerNumber ASC, Count ASC"
                Case True
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems ORDER BY OwnerNumber ASC, Count ASC"
            End Select
            Dim SQLQuery As New SqlCommand(SQL, SQLConnection)

            Try
                SQLConnection.Open()
                Dim SQLResultSet As SqlDataReader
                SQLResultSet = SQLQuery.ExecuteReader
                If SQLResultSet.Read Then
                    DRItemsCollection.Add((SQLResultSet("OwnerNumber").ToString() + modCom.NumExtender(SQLResultSet("Count").ToString(), 3)), New clsDRItem(False, SQLResultSet("ItemStamp").ToString(), _ConnectionString))
                    Do While SQLResultSet.Read
                        DRItemsCollection.Add((SQLResultSet("OwnerNumber").ToString() + modCom.NumExtender(SQLResultSet("Count").ToString(), 3)), New clsDRItem(False, SQLResultSet("ItemStamp").ToString(), _ConnectionString))
                    Loop
                End If
                SQLResultSet.Close()
                SQLConnection.Close()
            Catch EX As Exception
                XtraMessageBox.Show(EX.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                SQLConnection.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Takes its connection string and owner filter from the given daily report. It adds at most
    ''' one item: the first row of a descending sort on Count, which is the highest-count item for
    ''' that report.
    ''' </summary>
    Public Sub New(DailyReport As clsDR, LoadDeleted As Boolean, LastDRItemOnly As Boolean)
        _ConnectionString = DailyReport.ConnectionString

        If _ConnectionString <> "" Then
            Dim SQLConnection As New SqlConnection(_ConnectionString)
            Dim SQL = ""

            Select Case LoadDeleted
                Case False
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems WHERE OwnerNumber=@DailyReportNumber AND IsDeleted='False' ORDER BY OwnerNumber DESC, Count DESC"
                Case True
                    SQL = "SELECT ItemStamp, OwnerNumber, Count FROM DRItems WHERE OwnerNumber=@DailyReportNumber ORDER BY OwnerNumber DESC, Count DESC"
            End Select
            Dim SQLQuery As New SqlCommand(SQL, SQLConnection)
            ' The report's Number is matched for equality against OwnerNumber.
            SQLQuery.Parameters.AddWithValue("@DailyReportNumber", DailyReport.Number)

            Try
                SQLConnection.Open()
                Dim SQLResultSet As SqlDataReader
                SQLResultSet = SQLQuery.ExecuteReader
                If SQLResultSet.Read Then
                    ' Only this single row is read, so the collection holds zero or one item.
                    DRItemsCollection.Add((SQLResultSet("OwnerNumber").ToString() + modCom.NumExtender(SQLResultSet("Count").ToString(), 3)), New clsDRItem(SQLResultSet("ItemStamp").ToString(), _ConnectionString, False, LoadDeleted))
                End If
                SQLResultSet.Close()
                SQLConnection.Close()
            Catch EX As Exception
                ' This Try has no Finally, so if an exception is raised after Open, the connection
                ' is left for the garbage collector rather than closed here.
                XtraMessageBox.Show(EX.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "   //=== MANAGEMENT METHODS"
    ''' <summary>
    ''' Calls DisposeMe on each contained item, from the last key to the first. It then drops the
    ''' collection, so any later use of DRItemsCollection on this object meets Nothing.
    ''' </summary>
    Public Sub DisposeMe()
        ' sub dr items
        For i = DRItemsCollection.Count - 1 To 0 Step -1
            ' Going backwards by index visits every item once, because the list is not modified
            ' during the loop.
            DRItemsCollection.ElementAt(i).Value.DisposeMe()
        Next
        DRItemsCollection = Nothing
        Me.Dispose()
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose runs and never reset.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Marks the object disposed and releases nothing itself. The items are released by
        ' DisposeMe, not by Dispose.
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
        ' Keeps the finalizer from running for this object after an explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
