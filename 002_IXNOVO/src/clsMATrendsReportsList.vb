''' <summary>
''' Loads trend report rows from the MATrendsReports table of a SQL Server database into a list that
''' UI controls can bind to. Five constructors differ only in the WHERE clause and parameters they
''' use: all reports, one trend, one job and trend, one job on one date, and one job and trend over
''' a date range. Every one of them excludes soft-deleted rows and runs the same read loop. Each row
''' becomes a clsMATrendsReport that receives the connection string, has its fields copied from the
''' row and calls GetTrendDataByItemStamp before it is added. Each constructor opens and closes its
''' own connection, so the finished list holds no open connection.
''' </summary>
Public Class clsMATrendsReportsList : Inherits System.ComponentModel.BindingList(Of clsMATrendsReport) : Implements System.IDisposable

#Region "IDisposable Support"
    ''' <summary>
    ''' Becomes True on the first call to Dispose(disposing), so the guarded block runs at most
    ''' once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ''' <summary>
    ''' Loads every non-deleted report. An empty connection string skips the query and leaves the
    ''' list empty without any message.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String)
        If DatabaseConnectionString <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(DatabaseConnectionString)
            ' Sorting by job number first and date second keeps each job's reports together in
            ' time order. For example, one job's rows dated 1, 2 and 3 May all come before any row
            ' with a higher job number.
            Dim SqlSt As String = "SELECT * FROM MATrendsReports WHERE " &
                "MAS_IsDeleted='False' " &
                "ORDER BY MAS_JobNumber ASC, MAS_Date ASC"
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                ' The reader is forward-only: each Read moves to the next row and returns False
                ' after the last one, which ends the loop.
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    ' A new report is built for each row and handed the connection string, so
                    ' every item carries the same database as the list.
                    Dim TempTrendMAS As New clsMATrendsReport(DatabaseConnectionString)
                    With TempTrendMAS
                        ' ToString turns a NULL column (DBNull) into an empty string, so the stamp
                        ' and title fields never receive Nothing from here.
                        .ItemStamp = DBReader.Item("MAS_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAS_IsDeleted")
                        .JobItemStamp = DBReader.Item("MAS_JobItemStamp").ToString
                        .TrendItemStamp = DBReader.Item("MAS_TrendItemStamp").ToString
                        .TrendUnitTitle = DBReader.Item("MAS_TrendUnitTitle").ToString
                        .TrendDate = DBReader.Item("MAS_Date")
                        .RunHours = DBReader.Item("MAS_RunHours")
                        .TrendValue = DBReader.Item("MAS_TrendValue")
                        ' The call takes no arguments, so it works only from the report's own
                        ' fields. It must stay after the assignments above so that it sees this
                        ' row's values rather than those the report had when constructed.
                        .GetTrendDataByItemStamp()
                    End With
                    ' Add raises ListChanged, as BindingList does, but no caller holds the list
                    ' yet during construction, so no outside handler sees these events.
                    Me.Add(TempTrendMAS)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                ' Any failure lands here, from opening the connection to a column value that
                ' cannot be assigned. The rows added so far stay in the list, the error is shown
                ' in a message box, and the constructor returns normally. Callers therefore get a
                ' partial or empty list instead of an exception.
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReportsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the reports of one trend in date order. The trend stamp comes first and the connection
    ''' string second; both are strings, so swapped arguments still compile.
    ''' </summary>
    Public Sub New(ByVal TrendItemStamp As String, ByVal DatabaseConnectionString As String)
        ' VB's And evaluates both tests. If either string is empty, no query is run and the list
        ' stays empty.
        If DatabaseConnectionString <> "" And TrendItemStamp <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim SqlSt As String = "SELECT * FROM MATrendsReports WHERE " &
                "MAS_TrendItemStamp=@MAS_TrendItemStamp AND " &
                "MAS_IsDeleted='False' " &
                "ORDER BY MAS_Date ASC"
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            ' AddWithValue infers the SQL type from the .NET value and sends the stamp as a
            ' parameter, not as part of the SQL text.
            SqlComm.Parameters.AddWithValue("@MAS_TrendItemStamp", TrendItemStamp)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    Dim TempTrendMAS As New clsMATrendsReport(DatabaseConnectionString)
                    With TempTrendMAS
                        .ItemStamp = DBReader.Item("MAS_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAS_IsDeleted")
                        .JobItemStamp = DBReader.Item("MAS_JobItemStamp").ToString
                        .TrendItemStamp = DBReader.Item("MAS_TrendItemStamp").ToString
                        .TrendUnitTitle = DBReader.Item("MAS_TrendUnitTitle").ToString
                        .TrendDate = DBReader.Item("MAS_Date")
                        .RunHours = DBReader.Item("MAS_RunHours")
                        .TrendValue = DBReader.Item("MAS_TrendValue")
                        .GetTrendDataByItemStamp()
                    End With
                    Me.Add(TempTrendMAS)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReportsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Public Sub New(ByVal JobItemStamp As String, ByVal TrendItemStamp As String, ByVal DatabaseConnectionString As String)
        ' The job stamp, trend stamp and connection string must all be non-empty, or the list
        ' stays empty.
        If DatabaseConnectionString <> "" And JobItemStamp <> "" And TrendItemStamp <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim SqlSt As String = "SELECT * FROM MATrendsReports WHERE " &
                "MAS_JobItemStamp=@MAS_JobItemStamp AND " &
                "MAS_TrendItemStamp=@MAS_TrendItemStamp AND " &
                "MAS_IsDeleted='False' " &
                "ORDER BY MAS_Date ASC"
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            SqlComm.Parameters.AddWithValue("@MAS_JobItemStamp", JobItemStamp)
            SqlComm.Parameters.AddWithValue("@MAS_TrendItemStamp", TrendItemStamp)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    Dim TempTrendMAS As New clsMATrendsReport(DatabaseConnectionString)
                    With TempTrendMAS
                        .ItemStamp = DBReader.Item("MAS_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAS_IsDeleted")
                        .JobItemStamp = DBReader.Item("MAS_JobItemStamp").ToString
                        .TrendItemStamp = DBReader.Item("MAS_TrendItemStamp").ToString
                        .TrendUnitTitle = DBReader.Item("MAS_TrendUnitTitle").ToString
                        .TrendDate = DBReader.Item("MAS_Date")
                        .RunHours = DBReader.Item("MAS_RunHours")
                        .TrendValue = DBReader.Item("MAS_TrendValue")
                        .GetTrendDataByItemStamp()
                    End With
                    Me.Add(TempTrendMAS)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReportsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads every trend of one job recorded on a single date. MAS_Date must equal DateReport
    ''' exactly, so if the column also stores a time, a row at 10:30 does not match a DateReport of
    ''' midnight on that day.
    ''' </summary>
    Public Sub New(ByVal JobItemStamp As String, ByVal DateReport As Date, ByVal DatabaseConnectionString As String)
        ' By Report Date
        If DatabaseConnectionString <> "" And JobItemStamp <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim SqlSt As String = "SELECT * FROM MATrendsReports WHERE " &
                "MAS_JobItemStamp=@MAS_JobItemStamp AND " &
                "MAS_Date=@DateReport AND " &
                "MAS_IsDeleted='False' " &
                "ORDER BY MAS_Date ASC"
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            SqlComm.Parameters.AddWithValue("@MAS_JobItemStamp", JobItemStamp)
            ' A Date value goes to the server as a date-time parameter with its time part
            ' included.
            SqlComm.Parameters.AddWithValue("@DateReport", DateReport)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    Dim TempTrendMAS As New clsMATrendsReport(DatabaseConnectionString)
                    With TempTrendMAS
                        .ItemStamp = DBReader.Item("MAS_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAS_IsDeleted")
                        .JobItemStamp = DBReader.Item("MAS_JobItemStamp").ToString
                        .TrendItemStamp = DBReader.Item("MAS_TrendItemStamp").ToString
                        .TrendUnitTitle = DBReader.Item("MAS_TrendUnitTitle").ToString
                        .TrendDate = DBReader.Item("MAS_Date")
                        .RunHours = DBReader.Item("MAS_RunHours")
                        .TrendValue = DBReader.Item("MAS_TrendValue")
                        .GetTrendDataByItemStamp()
                    End With
                    Me.Add(TempTrendMAS)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReportsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads one job's reports for one trend between two dates, in date order; all three strings
    ''' must be non-empty.
    ''' </summary>
    Public Sub New(ByVal JobItemStamp As String, ByVal TrendItemStamp As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal DatabaseConnectionString As String)
        ' By Dates Range
        If DatabaseConnectionString <> "" And JobItemStamp <> "" And TrendItemStamp <> "" Then
            Dim DBConnection As New SqlClient.SqlConnection(DatabaseConnectionString)
            Dim SqlSt As String = "SELECT * FROM MATrendsReports WHERE " &
                "MAS_JobItemStamp=@MAS_JobItemStamp AND " &
                "MAS_TrendItemStamp=@MAS_TrendItemStamp AND " &
                "MAS_Date BETWEEN @DateFrom AND @DateTo AND " &
                "MAS_IsDeleted='False' " &
                "ORDER BY MAS_Date ASC"
            Dim SqlComm As New SqlClient.SqlCommand(SqlSt, DBConnection)
            SqlComm.Parameters.AddWithValue("@MAS_JobItemStamp", JobItemStamp)
            SqlComm.Parameters.AddWithValue("@MAS_TrendItemStamp", TrendItemStamp)
            SqlComm.Parameters.AddWithValue("@DateFrom", DateFrom)
            SqlComm.Parameters.AddWithValue("@DateTo", DateTo)
            Try
                DBConnection.Open()
                Dim DBReader As SqlClient.SqlDataReader
                DBReader = SqlComm.ExecuteReader
                Do While DBReader.Read
                    Dim TempTrendMAS As New clsMATrendsReport(DatabaseConnectionString)
                    With TempTrendMAS
                        .ItemStamp = DBReader.Item("MAS_ItemStamp").ToString
                        .IsDeleted = DBReader.Item("MAS_IsDeleted")
                        .JobItemStamp = DBReader.Item("MAS_JobItemStamp").ToString
                        .TrendItemStamp = DBReader.Item("MAS_TrendItemStamp").ToString
                        .TrendUnitTitle = DBReader.Item("MAS_TrendUnitTitle").ToString
                        .TrendDate = DBReader.Item("MAS_Date")
                        .RunHours = DBReader.Item("MAS_RunHours")
                        .TrendValue = DBReader.Item("MAS_TrendValue")
                        .GetTrendDataByItemStamp()
                    End With
                    Me.Add(TempTrendMAS)
                Loop
                DBReader.Close()
                DBConnection.Close()
            Catch ex As Exception
                DBConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMATrendsReportsList", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Each constructor closes its own connection, so disposal here only records that it has
        ' happened.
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
        ' Tells the runtime not to queue this object for finalization once it has been disposed
        ' explicitly.
        GC.SuppressFinalize(Me)
    End Sub

#End Region


End Class
