' Fills the report dialog's filter combo boxes (voyage subrange, master names, fuels, oils,
' cargoes and ports) with distinct values read from the vessel's SQL Server database. Each method
' first clears its combo, then stops there if Vessel.DatabaseConnectionString is empty; otherwise
' it opens its own connection, runs one parameterized SELECT DISTINCT and adds each non-null value
' as text. Dates come either from dtpInitialDate and dtpFinalDate or from the caller, and the end
' date is always moved one day later so rows on the final day are included. The master and port
' queries are assembled from optional pieces, adding voyage-number filters only when a bound is
' given and swapping the date bounds when they arrive in reverse order. Any database error is
' shown in a message box, leaving the combo with whatever was added before the failure.
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports DanaNewMenu

Imports EvvotraControlsLibrary
Imports DevExpress.XtraEditors.Controls
Partial Public Class dlgDRGraphReport
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Refresh Combobox Items"
    ''' <summary>
    ''' Both subrange combos get the same list, and flagSubrangeResult decides whether it holds
    ''' owner or charterer voyage numbers; if the flag matches neither case label, the combos stay
    ''' empty but enabled.
    ''' </summary>
    Private Sub procRefreshCmbSubrangeVoyages()

        ' Text is reset as well as Items, so a value picked from the previous list is not left
        ' showing after the list changes.
        cmbSubrangeFrom.Text = ""
        cmbSubrangeTo.Text = ""
        cmbSubrangeFrom.Properties.Items.Clear()
        cmbSubrangeTo.Properties.Items.Clear()
        cmbSubrangeFrom.Enabled = True
        cmbSubrangeTo.Enabled = True

        ' With no connection string the combos are left cleared and enabled, and no query is run.
        If Vessel.DatabaseConnectionString <> "" Then


            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim sqlCommand As String
            Dim sqlCommand2 As String
            ' One day is added to @EndDate here, as in the fuel, oil and cargo lists, so the whole
            ' final date is included.
            sqlCommand = "SELECT DISTINCT OwnerVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY OwnerVoyageNumber DESC"
            sqlCommand2 = "SELECT DISTINCT ChartererVoyageNumber FROM DRHeaders WHERE DateDREnd BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY ChartererVoyageNumber DESC"

            Dim Command As New SqlCommand(sqlCommand, Connection)
            Command.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            ' The end bound is midnight of the day after the final date; for a final date of 10
            ' March, @EndDate is 11 March 00:00, so a report ending 10 March at 18:00 is listed.
            Command.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))
            Dim Command2 As New SqlCommand(sqlCommand2, Connection)
            Command2.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            Command2.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))

            ' The flag is compared as an exact string, so its text must match a case label
            ' character for character.
            Select Case flagSubrangeResult
                Case "Owner voyage numbers"

                    ' The blank first item lets the user pick no bound; when both bounds are
                    ' blank, procRefreshCmbMasters and procRefreshLstPorts leave out that voyage
                    ' filter.
                    cmbSubrangeFrom.Properties.Items.Add("")
                    cmbSubrangeTo.Properties.Items.Add("")

                    Try
                        Connection.Open()
                        Dim Reader As SqlDataReader = Command.ExecuteReader()
                        While Reader.Read
                            ' Null voyage numbers are skipped; duplicates are already removed by
                            ' DISTINCT in the query.
                            If Reader("OwnerVoyageNumber") IsNot System.DBNull.Value Then
                                cmbSubrangeFrom.Properties.Items.Add(Reader("OwnerVoyageNumber").ToString)
                                cmbSubrangeTo.Properties.Items.Add(Reader("OwnerVoyageNumber").ToString)
                            End If
                        End While
                        Reader.Close()
                    Catch ex As Exception
                        ' On error the lists keep the blank item and any numbers read so far, and
                        ' the connection is still closed after the Select.
                        XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Case "Charterer voyage numbers"

                    cmbSubrangeFrom.Properties.Items.Add("")
                    cmbSubrangeTo.Properties.Items.Add("")

                    Try
                        Connection.Open()
                        Dim Reader As SqlDataReader = Command2.ExecuteReader()
                        While Reader.Read
                            If Reader("ChartererVoyageNumber") IsNot System.DBNull.Value Then
                                cmbSubrangeFrom.Properties.Items.Add(Reader("ChartererVoyageNumber").ToString)
                                cmbSubrangeTo.Properties.Items.Add(Reader("ChartererVoyageNumber").ToString)
                            End If
                        End While
                        Reader.Close()
                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

            End Select
            Connection.Close()

        End If

    End Sub
    ''' <summary>
    ''' Lists master names from non-deleted DRHeaders rows whose DateDREnd lies in the given range,
    ''' narrowed by owner and charterer voyage ranges only when those are given.
    ''' </summary>
    Private Sub procRefreshCmbMasters(BeginDate As DateTime, EndDate As DateTime, OVNumberFrom As String, OVNumberTo As String, CVNumberFrom As String, CVNumberTo As String)
        Dim sqlCommand As String = "SELECT DISTINCT MasterName FROM DRHeaders WHERE"
        Dim OVNumberSubCommand As String = ""
        Dim CVNumberSubCommand As String = ""
        Dim EndSubCommand As String = ""
        Dim DateSubCommand As String = ""

        cmbMasterName.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then


            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)

            '----------------------- ARMAR TEXTO DE LA CONSULTA ---------------------------

            DateSubCommand = " IsDeleted = '0'"

            ' If from subrange is empty and to subrange is empty set both as empty
            If (OVNumberFrom = "") And (OVNumberTo = "") Then
                OVNumberSubCommand = ""
            Else
                ' The filter is added when either bound is non-empty, and both values are passed
                ' exactly as given.
                OVNumberSubCommand = " AND OwnerVoyageNumber BETWEEN @OVNumberFrom AND @OVNumberTo"
            End If

            ' If from subrange is empty and to subrange is empty set both as empty
            If (CVNumberFrom = "") And (CVNumberTo = "") Then
                CVNumberSubCommand = ""
            Else
                CVNumberSubCommand = " AND ChartererVoyageNumber BETWEEN @CVNumberFrom AND @CVNumberTo"
            End If

            ' The sign of the difference decides the order of the BETWEEN bounds, so a range
            ' entered backwards still returns rows. With Begin 20 March and End 10 March, @EndDate
            ' becomes 11 March, and the clause covers 11 March to 20 March 00:00.
            Select Case (EndDate.ToBinary - BeginDate.ToBinary)
                Case Is >= 0
                    EndSubCommand = " AND DateDREnd BETWEEN @BeginDate AND @EndDate ORDER BY MasterName ASC"
                Case Is < 0
                    EndSubCommand = " AND DateDREnd BETWEEN @EndDate AND @BeginDate ORDER BY MasterName ASC"
            End Select
            ' The IsDeleted test comes first so every later piece can start with AND, and ORDER BY
            ' must stay last.
            sqlCommand = sqlCommand & DateSubCommand & OVNumberSubCommand & CVNumberSubCommand & EndSubCommand

            '----------------------- FIN: ARMAR TEXTO DE LA CONSULTA ----------------------

            Dim Command As New SqlCommand(sqlCommand, Connection)
            ' All six parameters are added whether or not their clause made it into the text; the
            ' query only refers to the ones it uses.
            Command.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            Command.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)
            Command.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            Command.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            Command.Parameters.AddWithValue("@BeginDate", BeginDate)
            ' One day is added to the end date, as in the other lists, so the whole final date is
            ' included.
            Command.Parameters.AddWithValue("@EndDate", EndDate.AddDays(1))
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()

                While Reader.Read
                    If Reader("MasterName") IsNot System.DBNull.Value Then
                        cmbMasterName.Properties.Items.Add(Reader("MasterName").ToString)
                    End If
                End While

                Reader.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Finally closes the connection on both the normal and the error path.
                Connection.Close()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Lists fuel names from non-deleted DRFuelOperation rows whose OperationDate falls within the
    ''' picker dates, used as lower and upper bound in that order.
    ''' </summary>
    Private Sub procRefreshCmbFuels()
        cmbFuels.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then
            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            Dim SqlCommand As String = "SELECT DISTINCT FuelName FROM DRFuelOperation WHERE OperationDate BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY FuelName ASC"

            Dim Command As New SqlCommand(SqlCommand, Connection)

            Command.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            ' Adding a day makes operations at any time on the final date match.
            Command.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()

                While Reader.Read
                    If Reader("FuelName") IsNot System.DBNull.Value Then
                        cmbFuels.Properties.Items.Add(Reader("FuelName").ToString)
                    End If
                End While

                Reader.Close()

            Catch ex As Exception
                ' On error the message is shown, and the connection is closed after the Try block.
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Connection.Close()
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the fuel list, reading distinct OilName values from DROilOperation.
    ''' </summary>
    Private Sub procRefreshCmbOils()
        cmbOils.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then
            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            ' The filter is on OperationDate and IsDeleted only; no voyage range applies to oils.
            Dim SqlCommand As String = "SELECT DISTINCT OilName FROM DROilOperation WHERE OperationDate BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY OilName ASC"

            Dim Command As New SqlCommand(SqlCommand, Connection)

            Command.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            Command.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()

                While Reader.Read
                    If Reader("OilName") IsNot System.DBNull.Value Then
                        cmbOils.Properties.Items.Add(Reader("OilName").ToString)
                    End If
                End While

                Reader.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Connection.Close()
        End If

    End Sub
    ''' <summary>
    ''' Same pattern again for cargo names from DRCargoOperation, filling cmbCargos.
    ''' </summary>
    Private Sub procRefreshCmbCagoes()
        cmbCargos.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then
            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)
            ' Cargo names are sorted ascending, and null names are skipped below.
            Dim SqlCommand As String = "SELECT DISTINCT CargoName FROM DRCargoOperation WHERE OperationDate BETWEEN @BeginDate AND @EndDate AND IsDeleted='False' ORDER BY CargoName ASC"

            Dim Command As New SqlCommand(SqlCommand, Connection)

            Command.Parameters.AddWithValue("@BeginDate", dtpInitialDate.DateTime.Date)
            Command.Parameters.AddWithValue("@EndDate", dtpFinalDate.DateTime.Date.AddDays(1))

            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()

                While Reader.Read
                    If Reader("CargoName") IsNot System.DBNull.Value Then
                        cmbCargos.Properties.Items.Add(Reader("CargoName").ToString)
                    End If
                End While

                Reader.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Connection.Close()
        End If

    End Sub
    ''' <summary>
    ''' Lists port names from DRItems rows joined to their DRHeaders row, so the voyage filters act
    ''' on the header while the date filter acts on the item's own DateEnd.
    ''' </summary>
    Private Sub procRefreshLstPorts(BeginDate As DateTime, EndDate As DateTime, OVNumberFrom As String, OVNumberTo As String, CVNumberFrom As String, CVNumberTo As String)
        ' The join text ends with ON, so joinCondition must be appended directly after it, before
        ' any AND piece.
        Dim sqlCommand As String = "SELECT DISTINCT PortName FROM DRItems INNER JOIN DRHeaders ON"
        Dim joinCondition As String = ""
        Dim OVNumberSubCommand As String = ""
        Dim CVNumberSubCommand As String = ""
        Dim EndSubCommand As String = ""
        ' Holds the item-level tests: not deleted and of type Port only.
        Dim adicionalCondition As String = ""

        cmbPorts.Properties.Items.Clear()

        If Vessel.DatabaseConnectionString <> "" Then

            Dim DatabaseConnectionString As String = Vessel.DatabaseConnectionString
            Dim Connection As New SqlConnection(DatabaseConnectionString)

            '----------------------- ARMAR TEXTO DE LA CONSULTA ---------------------------

            joinCondition = " DRItems.OwnerNumber=DRHeaders.Number"

            ' If from subrange is empty and to subrange is empty set both as empty
            If (OVNumberFrom = "") And (OVNumberTo = "") Then
                OVNumberSubCommand = ""
            Else
                ' Voyage columns are qualified with DRHeaders because the join puts both tables in
                ' scope.
                OVNumberSubCommand = " AND DRHeaders.OwnerVoyageNumber BETWEEN @OVNumberFrom AND @OVNumberTo"
            End If

            ' If from subrange is empty and to subrange is empty set both as empty
            If (CVNumberFrom = "") And (CVNumberTo = "") Then
                CVNumberSubCommand = ""
            Else
                CVNumberSubCommand = " AND DRHeaders.ChartererVoyageNumber BETWEEN @CVNumberFrom AND @CVNumberTo"
            End If

            adicionalCondition = " AND DRItems.IsDeleted = '0' AND DRItems.Type = 'Port'"

            ' As in the master list, a reversed date range swaps the BETWEEN bounds instead of
            ' returning nothing.
            Select Case (EndDate.ToBinary - BeginDate.ToBinary)
                Case Is >= 0
                    EndSubCommand = " AND DRItems.DateEnd BETWEEN @BeginDate AND @EndDate ORDER BY DRItems.PortName ASC"
                Case Is < 0
                    EndSubCommand = " AND DRItems.DateEnd BETWEEN @EndDate AND @BeginDate ORDER BY DRItems.PortName ASC"
            End Select
            ' The pieces go in the order join, voyage filters, item tests, date range with ORDER
            ' BY; each piece after the join starts with AND.
            sqlCommand = sqlCommand & joinCondition & OVNumberSubCommand & CVNumberSubCommand & adicionalCondition & EndSubCommand

            '----------------------- FIN: ARMAR TEXTO DE LA CONSULTA ----------------------

            Dim Command As New SqlCommand(sqlCommand, Connection)
            Command.Parameters.AddWithValue("@OVNumberFrom", OVNumberFrom)
            Command.Parameters.AddWithValue("@OVNumberTo", OVNumberTo)
            Command.Parameters.AddWithValue("@CVNumberFrom", CVNumberFrom)
            Command.Parameters.AddWithValue("@CVNumberTo", CVNumberTo)
            Command.Parameters.AddWithValue("@BeginDate", BeginDate)
            Command.Parameters.AddWithValue("@EndDate", EndDate.AddDays(1))
            Try
                Connection.Open()
                Dim Reader As SqlDataReader = Command.ExecuteReader()

                While Reader.Read
                    ' Empty names and the "-none-" placeholder are left out in addition to nulls,
                    ' so only real port names appear.
                    If (Reader("PortName") IsNot System.DBNull.Value) And (Reader("PortName").ToString <> "") And (Reader("PortName").ToString <> "-none-") Then
                        cmbPorts.Properties.Items.Add(Reader("PortName").ToString)
                    End If
                End While

                Reader.Close()
                ' The connection is closed here on success and again in the Catch on failure,
                ' instead of in a Finally block.
                Connection.Close()

            Catch ex As Exception
                Connection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

#End Region

End Class
