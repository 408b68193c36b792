''' <summary>
''' Bindable list of clsTAHeader tasks for the logged user, filled by one query against the vessel
''' database. The second constructor turns the overdue, today and planned check boxes into one
''' due-date window. It also filters on the first two characters of the user's login and on the
''' current DBSystem location. It keeps only tasks that are not deleted, not Completed and not
''' Project. Each matching ItemStamp is then loaded as its own clsTAHeader, in descending TaskNumber
''' order, while the parameterless constructor gives an empty list.
''' </summary>
Public Class clsTAHeaderList
    Inherits System.ComponentModel.BindingList(Of clsTAHeader)
    Implements IDisposable

    Public Sub New()
        MyBase.New()

    End Sub
    ''' <summary>
    ''' An empty vessel connection string means nothing is queried and the list stays empty.
    ''' PlannedValue counts units of PlannedType, and PlannedDate is read only when PlannedType is
    ''' "Date".
    ''' </summary>
    Public Sub New(OverdueTasks As Boolean, TodayTasks As Boolean, PlannedTasks As Boolean, PlannedType As String, PlannedValue As Integer, PlannedDate As Date, LoggedUser As clsUser, Vessel As clsVessel)
        Dim strSQl As String = "SELECT ItemStamp FROM TAHeaders WHERE IsDeleted='False' AND Status<>'Completed' AND Status<>'Project'"
        Dim WhereSql As String = ""
        Dim WhereSqlUser As String = ""

        If Vessel.DatabaseConnectionString <> "" Then
            'DATES
            Dim TypeOfDateList As Integer = 0
            Dim DateFrom As Date = Date.Today.AddYears(-100)
            Dim DateTo As Date = Date.Today

            'VARIABLE DATES
            If OverdueTasks = True Then TypeOfDateList += 1
            If TodayTasks = True Then TypeOfDateList += 10
            If PlannedTasks = True Then TypeOfDateList += 100

            ' Each check box adds its own decimal digit, so every combination has a distinct code.
            ' For example, overdue plus planned gives 1 + 100 = 101, and today alone gives 10.
            Select Case TypeOfDateList
                Case 0 'NOTHING IS CHECKED
                    ' With no box checked, the window ends 100 days ago, so only tasks due more
                    ' than 100 days back match.
                    DateFrom = Date.Today.AddYears(-100)
                    DateTo = Date.Today.AddDays(-100)
                    WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                Case 1 'ONLY OVERDUE
                    DateFrom = Date.Today.AddYears(-100)
                    ' The window ends yesterday, so tasks due today are not included.
                    DateTo = Date.Today.AddDays(-1)
                    WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                Case 10 'ONLY TODAY
                    ' Only an exact match on today's date applies; @DateFrom is still bound but
                    ' does not appear in the SQL.
                    DateTo = Date.Today
                    WhereSql = " AND DateDue=@DateTo"
                Case 11 'OVERDUE AND TODAY
                    DateFrom = Date.Today.AddYears(-100)
                    DateTo = Date.Today
                    WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                Case 100 'ONLY PLANNED
                    ' Any PlannedType other than the five listed leaves WhereSql empty, so no date
                    ' filter applies in this case, nor in cases 110 and 111.
                    Select Case PlannedType 'FROM TOMORROW
                        Case "Days"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddDays(1)
                            ' Months and years are counted as 30 and 365 days. For example,
                            ' "Months" with PlannedValue 2 gives tomorrow through today plus 60
                            ' days.
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddDays(1)
                            DateTo = PlannedDate
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                    End Select
                Case 101 'OVERDUE AND PLANNED
                    Select Case PlannedType
                        Case "Days"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = PlannedDate
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                    End Select
                    ' Today is cut out of the overdue-to-planned range, so only past and future
                    ' tasks match. With an unrecognised PlannedType, this is the only date
                    ' condition.
                    WhereSql += " AND DateDue<>@DateToday"
                Case 110 'TODAY AND PLANNED
                    Select Case PlannedType
                        Case "Days"
                            ' The window starts today, so overdue tasks are left out.
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today
                            DateTo = PlannedDate
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                    End Select
                Case 111 'ALL DATES
                    ' Same windows as case 101, but tasks due today are kept.
                    Select Case PlannedType
                        Case "Days"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Weeks"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 7)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Months"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 30)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Years"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = Date.Today.AddDays(PlannedValue * 365)
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                        Case "Date"
                            DateFrom = Date.Today.AddYears(-100)
                            DateTo = PlannedDate
                            WhereSql = " AND DateDue BETWEEN @DateFrom AND @DateTo"
                    End Select
            End Select

            'SELF TASKS
            WhereSqlUser = " AND Involved LIKE @Involved"

            Dim ConnectionString As String = Vessel.DatabaseConnectionString
            Dim con As New SqlClient.SqlConnection(ConnectionString)
            ' Each fragment starts with AND, so they attach directly after the base WHERE, before
            ' the ORDER BY.
            Dim strsql2 As String = strSQl + WhereSql + WhereSqlUser + " AND Location=@Location ORDER BY TaskNumber DESC"
            Dim cmd As New SqlClient.SqlCommand(strsql2, con)

            ' Only the first two characters of the login are matched, anywhere inside Involved;
            ' login "abc" gives the pattern %ab%. A login shorter than two characters makes
            ' Substring throw before the Try, so the exception reaches the caller.
            Dim LoggedUser2 As String = LoggedUser.Login.Substring(0, 2)
            ' All date parameters are bound every time, even when the chosen WhereSql does not use
            ' them.
            cmd.Parameters.AddWithValue("@DateFrom", DateFrom)
            cmd.Parameters.AddWithValue("@DateTo", DateTo)
            cmd.Parameters.AddWithValue("@DateToday", Date.Today)
            cmd.Parameters.AddWithValue("@Involved", "%" & LoggedUser2 & "%")
            cmd.Parameters.AddWithValue("@Location", frmZALVINIA.ZALVINIA.DBSystem)
            Try
                con.Open()
                Dim drMain As SqlClient.SqlDataReader = cmd.ExecuteReader
                Do While drMain.Read
                    ' Rows with a null ItemStamp are skipped. Each header is built from the
                    ' vessel, its stamp, the path at index 2 of VesselPathCollection, and both
                    ' connection strings.
                    If drMain.Item("ItemStamp") IsNot DBNull.Value Then
                        Me.Add(New clsTAHeader(Vessel, drMain.Item("ItemStamp").ToString, Vessel.VesselPaths.VesselPathCollection(2).Path, Vessel.DatabaseConnectionString, Vessel.VesselsConnectionString))
                    End If
                Loop
                drMain.Close()
                con.Close()
            Catch ex As Exception
                ' The connection is closed and the error is shown.
                con.Close()
                ' Headers added before the failure stay in the list.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#Region "Dispose"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only records that Dispose ran; the items in the list are left in place.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
