''' <summary>
''' Builds one point of an oil chart: an x-axis label and four totals for one oil name, summed from
''' rows of the DROilOperation table. All the work happens in the constructor that takes parameters.
''' It picks a date window, a voyage number or a master period from the grouping type and the
''' subrange text. It then clamps any date window to the fixed range and to DateInitial/DateFinal,
''' runs one query, and adds each row's Quantity into consumption, delivery or survey according to
''' its OperationKind. Consumption minus survey is derived once all rows are read, and all four
''' totals are rounded to three decimals at the end. The parameterless constructor only sets
''' defaults and queries nothing, and connections are opened and closed entirely inside the
''' constructor.
''' </summary>
Public Class clsOilGraphPoint
    Implements IDisposable

    Public Property OilName As String

    ''' <summary>
    ''' When this is empty, every grouping case skips its query, so a point built this way keeps all
    ''' four totals at zero.
    ''' </summary>
    Public Property ConnectionString As String = ""

    Public Property DateInitial As Date

    Public Property DateFinal As Date

    ''' <summary>
    ''' Holds the subrange text passed in, used as the point's x-axis label; the constructor with
    ''' parameters turns an empty label into a single space.
    ''' </summary>
    Public Property X_Value As String

    ''' <summary>
    ''' Consumption minus survey, set only after all rows have been read without error; for example,
    ''' consumption 12.5 and survey 4 give 8.5.
    ''' </summary>
    Public Property Y_ValueConsumptionSurveyed As Double

    Public Property Y_ValueConsumption As Double

    Public Property Y_ValueDelivery As Double

    Public Property Y_ValueSurvey As Double

    Private datDateInitial As Date
    ''' <summary>
    ''' End of the working window, kept at 23:59 of its last day; the query adds one more minute to
    ''' make an exclusive bound, except in the master case.
    ''' </summary>
    Private datDateFinal As Date
    ''' <summary>
    ''' Outer bounds from the caller; they are treated as whole days, so the fixed end is stretched
    ''' to 23:59 of its day before it is compared.
    ''' </summary>
    Private datDateInitialFixed As Date
    Private datDateFinalFixed As Date

    ''' <summary>
    ''' Gives a point with today for every date, an empty label and zero totals; ConnectionString
    ''' keeps its empty default and no query runs.
    ''' </summary>
    Public Sub New()
        Me.OilName = OilName
        Me.DateInitial = Date.Today
        Me.DateFinal = Date.Today
        Me.datDateInitialFixed = Date.Today
        Me.datDateFinalFixed = Date.Today
        Me.X_Value = ""
        Me.Y_ValueConsumption = 0
        Me.Y_ValueDelivery = 0
        Me.Y_ValueSurvey = 0
        Me.Y_ValueConsumptionSurveyed = 0
    End Sub

    ''' <summary>
    ''' Everything is computed here, so the point is complete once construction returns. The layout
    ''' of Subrange depends on GroupingType: a date text for Daily, a year plus month for Monthly, a
    ''' year plus a Roman quarter for Quarterly, a year for Yearly, a voyage number, or text ending
    ''' in two dates for By master. Parsing for the date cases happens outside the Try blocks, so a
    ''' Subrange that cannot be parsed raises its exception out of the constructor instead of
    ''' showing the message box.
    ''' </summary>
    Public Sub New(ByVal OilName As String, ByVal DateInitial As Date, ByVal DateFinal As Date, ByVal DateInitialFixed As Date, ByVal DateFinalFixed As Date, ByVal Subrange As String, ByVal GroupingType As String, ByVal VesselConnectionString As String)
        Me.ConnectionString = VesselConnectionString
        Me.OilName = OilName
        Me.datDateInitialFixed = DateInitialFixed
        Me.datDateFinalFixed = DateFinalFixed
        Me.DateInitial = DateInitial
        Me.DateFinal = DateFinal
        Me.X_Value = Subrange
        Me.Y_ValueConsumption = 0
        Me.Y_ValueDelivery = 0
        Me.Y_ValueSurvey = 0
        Me.Y_ValueConsumptionSurveyed = 0

        ' Each case builds its own query and window; a GroupingType that matches none of these
        ' labels runs no query and leaves all totals at zero.
        Select Case GroupingType
            Case "-none-"
                ' With no grouping, the point covers DateInitial to DateFinal as given, without
                ' taking a subrange out of it.
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    ' The lower bound is included and the upper bound, one minute after the final
                    ' date, left out, so an operation at midnight or in the last minute of a whole
                    ' day counts in this point.
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    ' Only the fixed start bounds this case: a start before it is raised to it,
                    ' and datDateFinalFixed is not consulted here at all.
                    If Me.DateInitial.ToBinary < DateInitialFixed.ToBinary Then
                        Me.DateInitial = DateInitialFixed
                    End If
                    ' An end earlier than the fixed start is also raised to the fixed start; the
                    ' start may still lie after the end, and then no rows match.
                    If Me.DateFinal.ToBinary < DateInitialFixed.ToBinary Then
                        Me.DateFinal = DateInitialFixed
                    End If
                    datDateInitial = Me.DateInitial
                    ' A date-only end is stretched to 23:59:00 of that day, and the query adds that
                    ' last minute. An end that carries a time is used with one minute added.
                    If Me.DateFinal.Hour = 0 And Me.DateFinal.Minute = 0 Then
                        Me.datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    Else
                        Me.datDateFinal = Me.DateFinal
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    ' For an end of 14:30 the bound sent is 14:31, so rows stamped 14:30 are still
                    ' counted.
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        ' Rows are summed by kind: C adds to consumption, D to delivery and S to
                        ' survey. Rows with a null kind or any other code add nothing. A null
                        ' Quantity on a counted row makes CDbl throw, which ends the loop in the
                        ' Catch below.
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        ' Derived only after the loop; if the loop is left by an exception this
                        ' line is skipped and the value stays at zero.
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

            ' Subrange must be a date text that CDate can parse under the current culture; the
            ' window is that whole day, from 00:00 to 23:59.
            Case "Daily"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    datDateInitial = CDate(Subrange)
                    datDateFinal = CDate(Subrange).AddHours(23).AddMinutes(59)
                    ' The four clamps only raise the start or lower the end, so the window becomes
                    ' the intersection of the subrange, the fixed range and DateInitial/DateFinal.
                    ' For example, a subrange day whose morning falls before the fixed start
                    ' begins at the fixed start time. If the day lies wholly outside either range,
                    ' the start passes the end and the query returns no rows.
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    ' The fixed end is taken as a whole day, so its 23:59 is the latest allowed
                    ' end.
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < Me.DateInitial.ToBinary Then
                        datDateInitial = Me.DateInitial
                    End If
                    ' DateFinal is likewise widened to 23:59 of its day; a DateFinal that already
                    ' carries a time is pushed later by those same 23 hours 59 minutes.
                    If datDateFinal.ToBinary > Me.DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    ' The added minute turns the 23:59 end into an exclusive bound at midnight, so
                    ' rows in the last minute of the day still count.
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            ' Subrange is read as four year digits, one separator character, then the month
            ' number.
            Case "Monthly"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    ' The month is every character from index 5 onward, so "07" and "7" both give
                    ' month 7; fewer than five characters, or text that is not numeric, throws
                    ' here.
                    datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)), 1)
                    ' DaysInMonth gives the last day of the month; for month 2 of a leap year it
                    ' returns 29, so the end becomes the 29th at 23:59.
                    datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5)), Date.DaysInMonth(CInt(Subrange.Substring(0, 4)), CInt(Subrange.Substring(5, Subrange.Length - 5))), 23, 59, 0)
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < Me.DateInitial.ToBinary Then
                        datDateInitial = Me.DateInitial
                    End If
                    If datDateFinal.ToBinary > Me.DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Case "Quarterly"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    Dim tmpstring As String = Subrange.Substring(5, Subrange.Length - 5)
                    ' A suffix other than I, II, III or IV leaves both window dates at the default
                    ' Date value. The clamps then raise the start, but the end stays at that
                    ' default, so the query matches no rows.
                    Select Case tmpstring
                        Case "I"
                            datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
                            datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 3, 31, 23, 59, 0)
                        Case "II"
                            datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 4, 1)
                            datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 6, 30, 23, 59, 0)
                        Case "III"
                            datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 7, 1)
                            datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 9, 30, 23, 59, 0)
                        Case "IV"
                            datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 10, 1)
                            datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 12, 31, 23, 59, 0)
                    End Select
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < Me.DateInitial.ToBinary Then
                        datDateInitial = Me.DateInitial
                    End If
                    If datDateFinal.ToBinary > Me.DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            ' Only the first four characters of Subrange are read, as the year; the window runs
            ' from the first of month 1 to the 31st of month 12 at 23:59, then is clamped as in
            ' the other date cases.
            Case "Yearly"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>=@DateInitial) AND (OperationDate<@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    datDateInitial = New Date(CInt(Subrange.Substring(0, 4)), 1, 1)
                    datDateFinal = New Date(CInt(Subrange.Substring(0, 4)), 12, 31, 23, 59, 0)
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < Me.DateInitial.ToBinary Then
                        datDateInitial = Me.DateInitial
                    End If
                    If datDateFinal.ToBinary > Me.DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal.AddMinutes(1))
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            ' Rows are chosen by the owner voyage number in Subrange alone, with no date window,
            ' so none of the clamps apply here.
            Case "By owner voyage number"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND OwnerVoyageNumber=@OwnerVoyageNumber ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    sqlCommand.Parameters.AddWithValue("@OwnerVoyageNumber", Subrange)
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        ' Only survey rows dated at or after the fixed start are
                                        ' counted, while consumption and delivery rows count
                                        ' whatever their date. A null OperationDate on a survey
                                        ' row makes CDate throw, which goes to the Catch.
                                        If CDate(sqlReader.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then
                                            Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                        End If
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            ' Works like the owner voyage case, but matches ChartererVoyageNumber instead, with
            ' the same rule that only survey rows from the fixed start onward count.
            Case "By charterer voyage number"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND ChartererVoyageNumber=@ChartererVoyageNumber ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    sqlCommand.Parameters.AddWithValue("@ChartererVoyageNumber", Subrange)
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        If CDate(sqlReader.Item("OperationDate")).ToBinary >= DateInitialFixed.ToBinary Then
                                            Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                        End If
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Case "By master"
                If Me.ConnectionString <> "" Then
                    Dim sqlConnection As New SqlClient.SqlConnection(ConnectionString)
                    ' Unlike the other date cases, this query leaves out the start and includes
                    ' the end, so a row stamped exactly at the start of the master period is not
                    ' counted.
                    Dim sql As String = "SELECT OperationDate, OperationKind, OilName, Quantity, IsDeleted FROM DROilOperation WHERE OilName=@OilName AND IsDeleted='False' AND (OperationDate>@DateInitial) AND (OperationDate<=@DateFinal) ORDER BY OperationDate ASC"
                    Dim sqlCommand As New SqlClient.SqlCommand(sql, sqlConnection)
                    sqlCommand.Parameters.AddWithValue("@OilName", OilName)
                    ' Subrange must end with two 16-character date texts that CDate can parse,
                    ' separated by one character: the start is read 33 characters from the end and
                    ' the end is the last 16. A Subrange shorter than 33 characters makes
                    ' Substring throw.
                    datDateInitial = CDate(Subrange.Substring(Subrange.Length - 33, 16))
                    datDateFinal = CDate(Subrange.Substring(Subrange.Length - 16, 16))
                    If datDateInitial.ToBinary < datDateInitialFixed.ToBinary Then
                        datDateInitial = datDateInitialFixed
                    End If
                    If datDateFinal.ToBinary > datDateFinalFixed.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = datDateFinalFixed.AddHours(23).AddMinutes(59)
                    End If
                    If datDateInitial.ToBinary < Me.DateInitial.ToBinary Then
                        datDateInitial = Me.DateInitial
                    End If
                    If datDateFinal.ToBinary > Me.DateFinal.AddHours(23).AddMinutes(59).ToBinary Then
                        datDateFinal = Me.DateFinal.AddHours(23).AddMinutes(59)
                    End If
                    sqlCommand.Parameters.AddWithValue("@DateInitial", datDateInitial)
                    ' No minute is added here, because the query's <= already includes the end
                    ' itself.
                    sqlCommand.Parameters.AddWithValue("@DateFinal", datDateFinal)
                    Try
                        sqlConnection.Open()
                        Dim sqlReader As SqlClient.SqlDataReader = sqlCommand.ExecuteReader
                        While sqlReader.Read
                            If sqlReader.Item("OperationKind") IsNot DBNull.Value Then
                                Select Case sqlReader.Item("OperationKind").ToString
                                    Case "C"
                                        Me.Y_ValueConsumption += CDbl(sqlReader.Item("Quantity"))
                                    Case "D"
                                        Me.Y_ValueDelivery += CDbl(sqlReader.Item("Quantity"))
                                    Case "S"
                                        Me.Y_ValueSurvey += CDbl(sqlReader.Item("Quantity"))
                                End Select
                            End If
                        End While
                        Me.Y_ValueConsumptionSurveyed = Me.Y_ValueConsumption - Me.Y_ValueSurvey
                        sqlReader.Close()
                        sqlConnection.Close()
                    Catch ex As Exception
                        sqlConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
        End Select
        ' A blank label is replaced by one space, so the point never carries an empty x value,
        ' including after a query has failed.
        If Me.X_Value = "" Then
            Me.X_Value = " "
        End If
        ' FormatNumber rounds to three decimals and returns formatted text, which CDbl converts
        ' back under the same current culture; for example, 1234.56789 becomes 1234.568.
        Me.Y_ValueConsumption = CDbl(FormatNumber(Me.Y_ValueConsumption, 3))
        Me.Y_ValueDelivery = CDbl(FormatNumber(Me.Y_ValueDelivery, 3))
        Me.Y_ValueSurvey = CDbl(FormatNumber(Me.Y_ValueSurvey, 3))
        ' Rounded separately from its parts, so it can differ in the last decimal from the rounded
        ' consumption minus the rounded survey.
        Me.Y_ValueConsumptionSurveyed = CDbl(FormatNumber(Me.Y_ValueConsumptionSurveyed, 3))
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set on the first Dispose call; later calls find it true and skip the check, though the flag
    ''' is written again each time.
    ''' </summary>
    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' There is nothing to release in either branch, since the constructor has already closed
        ' its connection and reader. Dispose only marks the object as disposed.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object once Dispose has been called
        ' explicitly.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
