' Upgrades a vessel database one program version at a time. Each funConvertDatabaseFromXToY step
' runs its ALTER or CREATE statements, for some steps rewrites existing rows through the data
' classes, and returns a Boolean. The database steps keep a running total i: it adds what
' ExecuteNonQuery returns, which is -1 for these schema statements, and subtracts one when the
' expected error is recognised. A step therefore counts as done only when i equals minus its
' number of counted parts, whether those parts ran now or on an earlier pass. The 67-to-70 step
' touches only the per-user registry and the help fields. funUpdatePortsCodes separately rewrites
' the port code of items stored under one port name.
Option Explicit On
Imports Newtonsoft.Json


#Region "clsZALVINIA"
Partial Public Class clsZALVINIA
    Implements IDisposable


#Region "DB convertion"




    ''' <summary>
    ''' Finds the DRItems rows stored under the fixed port name, sets the matching fixed port code
    ''' on each item and saves it through UpdateEditPort. It returns how many saves reported 1. Rows
    ''' are read in Count order, and an empty vessel connection string skips the work and returns 0.
    ''' </summary>
    Private Function funUpdatePortsCodes(nVessel As clsVessel, LoadDeleted As Boolean) As Integer
        Dim IsDone As Boolean = True
        Dim i As Integer = 0

        Dim DrJobItem As New clsDRItem

        Dim MaintenanceItem As New cls_EngineeringReportDetailItem

        If nVessel.DatabaseConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVessel.DatabaseConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            ' LoadDeleted both widens the query to rows flagged deleted and is passed on to each
            ' clsDRItem, so the query and the item loading stay in step.
            Select Case LoadDeleted
                Case Is = True
                    sqlCommand = "SELECT ItemStamp FROM DRItems WHERE PortName=@PortName ORDER BY Count ASC"
                Case Is = False
                    sqlCommand = "SELECT ItemStamp FROM DRItems WHERE PortName=@PortName AND IsDeleted='False' ORDER BY Count ASC"
            End Select
            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)
            ' The port name goes in as a parameter, so the query text stays the same whatever the
            ' value is.
            cmd.Parameters.AddWithValue("@PortName", "Ust-Luga")

            Try
                sqlConnection1.Open()
                Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
                Do While reader.Read()
                    ' Each row supplies only its ItemStamp. The full item is then loaded through
                    ' clsDRItem with the same connection string while this reader is still open.
                    Dim DrItem As New clsDRItem(reader("ItemStamp").ToString, sqlConnectionSt, False, LoadDeleted)
                    DrItem.PortCode = "RUULU"

                    ' Only a return of 1 adds to the count; any other value leaves the item
                    ' uncounted and the loop goes on. For example, three rows where the second
                    ' save returns 0 give a result of 2.
                    Dim TempText As Integer = DrItem.UpdateEditPort(False) 'update port
                    If TempText = 1 Then
                        i = i + 1
                    End If
                Loop
                ' On the success path the reader is closed before the connection; the catch path
                ' closes the connection alone.
                reader.Close()

                sqlConnection1.Close()

            Catch ex As Exception
                ' On any failure the connection is closed and the message is shown to the user.
                ' The function still returns the number of items saved before the failure.
                sqlConnection1.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If

        Return i
    End Function


    ''' <summary>
    ''' Adds the ETSPhaseInData table. Returns True when the single CREATE TABLE ran or found the
    ''' table there already. An empty vessel connection string leaves i at 0 and returns
    ''' False.
    ''' </summary>
    Private Function funConvertDatabaseFrom100To101(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "CREATE TABLE ETSPhaseInData (ETSPhaseIn_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ETSPhaseIn_IsDeleted bit NOT NULL DEFAULT 'False', ETSPhaseIn_Year integer NOT NULL DEFAULT '2024', ETSPhaseIn_Scope real NOT NULL DEFAULT '0', ETSPhaseIn_Comments nvarchar(250) NOT NULL DEFAULT '', PRIMARY KEY(ETSPhaseIn_ItemStamp))"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                ' A successful CREATE TABLE makes ExecuteNonQuery return -1 rather than a row
                ' count, which is why the target below is -1 and not 1.
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                ' Only a table that is there already (2714) counts the step as done, so running
                ' the upgrade again still gives -1; any other failure leaves the total short.
                If funIsSqlError(ex, 2714) Then i = i - 1
            End Try
        End If

        If i = -1 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function


    ''' <summary>
    ''' Adds the summary and superintendent columns to Status and two columns to MAJobs, in two
    ''' separate statements. Each success adds -1 and each error matched to 2705 subtracts one, so
    ''' True needs i = -2. For example, if the first ALTER succeeds (-1) and the second fails with
    ''' any other error, i stays at -1 and the step reports False.
    ''' </summary>
    Private Function funConvertDatabaseFrom92To100(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE Status ADD Status_IsSummary bit NOT NULL DEFAULT 'True', Status_TechSuperintendentItemStamp nvarchar(50) NOT NULL DEFAULT '', Status_TechSuperintendentMail nvarchar(100) NOT NULL DEFAULT '', Status_ElectSuperintendentItemStamp nvarchar(50) NOT NULL DEFAULT '', Status_ElectSuperintendentMail nvarchar(100) NOT NULL DEFAULT '', Status_SummaryNoticeVessel bit NOT NULL DEFAULT 'False', Status_SummaryWeeksNumber integer NOT NULL DEFAULT '1', Status_SummaryWeekDay nvarchar(20) NOT NULL DEFAULT 'Monday', Status_IsSummaryGenerated bit NOT NULL DEFAULT 'True', Status_SummaryGeneratedDate date NOT NULL DEFAULT GETDATE(), Status_IsSummaryWO bit NOT NULL DEFAULT 'True', Status_IsSummaryRO bit NOT NULL DEFAULT 'False', Status_IsSummaryReports bit NOT NULL DEFAULT 'True'"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                ' Closing in both the success and the failure path lets the same SqlConnection be
                ' opened again for the next statement. Opening a connection that is already open
                ' throws.
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            ' The second statement reuses sqlCommand and sqlConnection1 but needs a new SqlCommand
            ' object built from the new text.
            sqlCommand = "ALTER TABLE MAJobs ADD MAJ_IsActive bit NOT NULL DEFAULT 'True', MAJ_Notes nvarchar(MAX) NOT NULL DEFAULT ''"

            Dim cmd2 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd2.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try
        End If

        If i = -2 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Creates the DRCIIData table. The step is True only when i ends at -1, either from the CREATE
    ''' itself or from error 2714 when the table exists. With an empty connection string i stays 0
    ''' and the step reports False.
    ''' </summary>
    Private Function funConvertDatabaseFrom91To92(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        'create new table for new version 9.2
        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "CREATE TABLE DRCIIData (CII_ItemStamp nvarchar(50) NOT NULL DEFAULT '', CII_IsDeleted bit NOT NULL DEFAULT 'False', CII_Year integer NOT NULL DEFAULT '2022', CII_Capacity real NOT NULL DEFAULT '0', CII_Required real NOT NULL DEFAULT '0', CII_Targeted real NOT NULL DEFAULT '0', CII_d1_factor real NOT NULL DEFAULT '0', CII_d2_factor real NOT NULL DEFAULT '0', CII_d3_factor real NOT NULL DEFAULT '0', CII_d4_factor real NOT NULL DEFAULT '0', PRIMARY KEY(CII_ItemStamp))"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2714) Then i = i - 1
            End Try
        End If

        If i = -1 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Runs three schema statements with data backfills between them: new report-type columns on
    ''' MAAdvancedReports, then on MALogReports, then the new MAAdvancedReportsData table. Only the
    ''' three statements move i, so True needs -3. The backfills run whether or not their ALTER
    ''' succeeded, and their results are not counted.
    ''' </summary>
    Private Function funConvertDatabaseFrom90To91(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE MAAdvancedReports ADD MAD_AdvancedReportType nvarchar(20) NOT NULL DEFAULT '', MAD_AdvancedReportXml ntext NOT NULL DEFAULT ''"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            ' Runs after the first ALTER. Only reports with a non-empty AdvancedReportFile get the
            ' type "File" and are saved through UpdateEdit(True); the rest are left untouched.
            Dim TempAdvancedReportList As New clsMAAdvancedReportList(sqlConnectionSt)
            For TempAdvancedReportCount As Int32 = 0 To TempAdvancedReportList.Count - 1
                If TempAdvancedReportList(TempAdvancedReportCount).AdvancedReportFile <> "" Then
                    TempAdvancedReportList(TempAdvancedReportCount).AdvancedReportType = "File"
                    TempAdvancedReportList(TempAdvancedReportCount).UpdateEdit(True)
                End If
            Next

            sqlCommand = "ALTER TABLE MALogReports ADD MAR_AdvancedReportType nvarchar(20) NOT NULL DEFAULT '', MAR_AdvancedReportXml ntext NOT NULL DEFAULT ''"

            Dim cmd2 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd2.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            ' Every log report item the list returns is set to type "File", with no check on a
            ' file field, and saved through UpdateEditNoExport.
            Dim TempMALogReportItemList As New clsMALogReportItemList(TempVessel, True, True)
            For TempMALogReportItemCount As Int32 = 0 To TempMALogReportItemList.Count - 1
                TempMALogReportItemList(TempMALogReportItemCount).AdvancedReportType = "File"
                TempMALogReportItemList(TempMALogReportItemCount).UpdateEditNoExport()
            Next

            ' This statement is a CREATE, so the tolerated error is 2714 rather than the number
            ' used for the two ALTERs above.
            sqlCommand = "CREATE TABLE MAAdvancedReportsData (ARD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ARD_IsDeleted bit NOT NULL DEFAULT 'False', ARD_LogReportItemStamp nvarchar(50) NOT NULL DEFAULT '', ARD_ControlName nvarchar(50) NOT NULL DEFAULT '', ARD_DataType nvarchar(20) NOT NULL DEFAULT '', ARD_Bit bit NOT NULL DEFAULT 'False', ARD_Integer integer NOT NULL DEFAULT '0', ARD_Single real NOT NULL DEFAULT '0', ARD_Double real NOT NULL DEFAULT '0', ARD_String nvarchar(MAX) NOT NULL DEFAULT '', ARD_Date date NOT NULL DEFAULT GETDATE(), ARD_Comments nvarchar(255) NOT NULL DEFAULT '', PRIMARY KEY(ARD_ItemStamp))"

            Dim cmd3 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd3.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2714) Then i = i - 1
            End Try
        End If

        ' The two ALTERs and the CREATE each give -1, for a total of -3. A single unexpected
        ' failure leaves -2 and the step reports False.
        If i = -3 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Adds transfer columns to MALogTransactions and monitoring columns to ROHeaders and
    ''' WOHeaders, in three statements run in fixed sequence. Each must end at -1 for the total of
    ''' -3 that reports True.
    ''' </summary>
    Private Function funConvertDatabaseFrom82To90(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE MALogTransactions ADD MAT_IsTransfer bit NOT NULL DEFAULT 'False', MAT_TransferItemStamp nvarchar(50) NOT NULL DEFAULT ''"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            sqlCommand = "ALTER TABLE ROHeaders ADD ROH_IsMonit bit NOT NULL DEFAULT 'False', ROH_DateMonit date NOT NULL DEFAULT GETDATE(), ROH_MonitBySingature nvarchar(100) NOT NULL DEFAULT ''"

            Dim cmd2 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd2.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            sqlCommand = "ALTER TABLE WOHeaders ADD WOH_IsMonit bit NOT NULL DEFAULT 'False', WOH_DateMonit date NOT NULL DEFAULT GETDATE(), WOH_MonitBySingature nvarchar(100) NOT NULL DEFAULT ''"

            Dim cmd3 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd3.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try
        End If

        If i = -3 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Adds approval columns to ROHeaders and WOHeaders in two statements, so True needs i = -2.
    ''' </summary>
    Private Function funConvertDatabaseFrom81To82(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE ROHeaders ADD ROH_IsApproved bit NOT NULL DEFAULT 'True', ROH_ApprovedBySingature nvarchar(100) NOT NULL DEFAULT ''"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            sqlCommand = "ALTER TABLE WOHeaders ADD WOH_IsApproved bit NOT NULL DEFAULT 'True', WOH_ApprovedBySingature nvarchar(100) NOT NULL DEFAULT ''"

            Dim cmd2 As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd2.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try
        End If

        If i = -2 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Adds one language column to Status with a fixed default; True needs i = -1.
    ''' </summary>
    Private Function funConvertDatabaseFrom80To81(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE Status ADD Status_DBLanguage nvarchar(100) NOT NULL DEFAULT 'Polish'"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try
        End If

        If i = -1 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Creates the Economizer table and, once i reaches -1, fills it with 25 default rows, one per
    ''' value description. The create counts -1 and a complete fill counts another -1, so True needs
    ''' -2.
    ''' </summary>
    Private Function funConvertDatabaseFrom71To72(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim c As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            'create table "Economizer" 
            sqlCommand = "CREATE TABLE Economizer (ECO_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ECO_Count integer NOT NULL DEFAULT '0', ECO_ValueDescription nvarchar(100) NOT NULL DEFAULT '', ECO_ColumnAddressCSV nvarchar(50) NOT NULL DEFAULT '', ECO_ColumnTitleCSV nvarchar(50) NOT NULL DEFAULT '', ECO_ColumnTitleDAT nvarchar(50) NOT NULL DEFAULT '', ECO_AlternativeConsumption real NOT NULL DEFAULT '0', PRIMARY KEY(ECO_ItemStamp))"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                ' Unlike the other steps, an existing table is recognised by comparing the
                ' exception's message text exactly, not by an error number.
                If ex.Message = "There is already an object named 'Economizer' in the database." Then
                    i = i - 1
                End If
            End Try

            ' Reached with i = -1 both after a fresh CREATE and when the table already existed, so
            ' the 25 rows are added in either case. Any other failure skips them.
            If i = -1 Then
                'add default values
                For j As Integer = 0 To 24
                    ' Each new item is built on the vessel connection string and given the
                    ' description for its index j (0 to 24) before UpdateNew saves it.
                    Dim TempItem As New clsECODataMatrixItem(nVesselConnectionString)
                    Select Case j
                        Case 0
                            TempItem.ValueDescription = "Date [LT]"
                        Case 1
                            TempItem.ValueDescription = "Time [LT]"
                        Case 2
                            TempItem.ValueDescription = "Ship status"
                        Case 3
                            TempItem.ValueDescription = "ME counter Unit 1 [kg]"
                        Case 4
                            TempItem.ValueDescription = "ME counter Unit 2 [kg]"
                        Case 5
                            TempItem.ValueDescription = "AE counter Unit 1 [kg]"
                        Case 6
                            TempItem.ValueDescription = "AE counter Unit 2 [kg]"
                        Case 7
                            TempItem.ValueDescription = "Boiler counter Unit 1 [kg]"
                        Case 8
                            TempItem.ValueDescription = "Boiler counter Unit 2 [kg]"
                        Case 9
                            TempItem.ValueDescription = "Incinerator counter Unit 1 [kg]"
                        Case 10
                            TempItem.ValueDescription = "Incinerator counter Unit 2 [kg]"
                        Case 11
                            TempItem.ValueDescription = "ME1 [rpm]"
                        Case 12
                            TempItem.ValueDescription = "ME2 [rpm]"
                        Case 13
                            TempItem.ValueDescription = "ME3 [rpm]"
                        Case 14
                            TempItem.ValueDescription = "ME4 [rpm]"
                        Case 15
                            TempItem.ValueDescription = "SG1 power [kW]"
                        Case 16
                            TempItem.ValueDescription = "SG2 power [kW]"
                        Case 17
                            TempItem.ValueDescription = "AE1 power [kW]"
                        Case 18
                            TempItem.ValueDescription = "AE2 power [kW]"
                        Case 19
                            TempItem.ValueDescription = "AE3 power [kW]"
                        Case 20
                            TempItem.ValueDescription = "AE1 consumption [kg/h]"
                        Case 21
                            TempItem.ValueDescription = "AE2 consumption [kg/h]"
                        Case 22
                            TempItem.ValueDescription = "AE3 consumption [kg/h]"
                        Case 23
                            TempItem.ValueDescription = "Position Latitude"
                        Case 24
                            TempItem.ValueDescription = "Position Longitude"
                    End Select

                    ' The return values are summed rather than checked one by one, and only a
                    ' total of exactly 25 counts the fill as done. For instance, 24 successful
                    ' saves leave i at -1 and the step reports False.
                    c = c + TempItem.UpdateNew(False)
                Next
                If c = 25 Then
                    i = i - 1
                End If
            End If
        End If

        If i = -2 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Touches two databases. The vessel database gets weekday-exemption columns on MAJobs and a
    ''' date refresh of every job, and the vessels database gets two columns on Vessels. Each of the
    ''' three parts contributes -1, so True needs i = -3.
    ''' </summary>
    Private Function funConvertDatabaseFrom70To71(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True
        Dim i As Integer = 0
        Dim c As Integer = 0
        Dim TempVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        If nVesselConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            sqlCommand = "ALTER TABLE MAJobs ADD MAJ_IsWeekDayReportingExempted bit NOT NULL DEFAULT 'False', MAJ_MondayExempted bit NOT NULL DEFAULT 'False', MAJ_TuesdayExempted bit NOT NULL DEFAULT 'False', MAJ_WednesdayExempted bit NOT NULL DEFAULT 'False', MAJ_ThursdayExempted bit NOT NULL DEFAULT 'False', MAJ_FridayExempted bit NOT NULL DEFAULT 'False', MAJ_SaturdayExempted bit NOT NULL DEFAULT 'False', MAJ_SundayExempted bit NOT NULL DEFAULT 'False'"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try

            ' The job refresh runs only when the vessel status reports DBSystem "Ship". Any other
            ' value counts this part as done without touching the jobs.
            If TempVessel.VesselStatus.DBSystem = "Ship" Then
                Dim TempMAJobList As clsMAJobList = New clsMAJobList(nVesselConnectionString, nVesselsConnectionString, True)
                For TempMAJobCount As Int32 = 0 To TempMAJobList.Count - 1
                    ' The UpdateEditDate results are summed and compared with the job count, so an
                    ' empty list gives 0 = 0 and counts as done. For example, 10 jobs with one
                    ' returning 0 sum to 9, and this part does not subtract.
                    c = c + TempMAJobList(TempMAJobCount).UpdateEditDate("Ship", False)
                Next
                If c = TempMAJobList.Count Then
                    i = i - 1
                End If
            Else
                i = i - 1
            End If

        End If

        ' This part does not depend on the vessel connection string. With that string empty but
        ' this one set, i can reach at most -1 and the step reports False.
        If nVesselsConnectionString <> "" Then
            Dim sqlConnectionSt As String = nVesselsConnectionString
            Dim sqlConnection1 As New SqlClient.SqlConnection(sqlConnectionSt)

            Dim sqlCommand As String = ""
            ' Fixed defaults fill the two new columns for every existing Vessels row.
            sqlCommand = "ALTER TABLE Vessels ADD MRVDWT integer NOT NULL DEFAULT '17356', MRVPassengers integer NOT NULL DEFAULT '12'"

            Dim cmd As New SqlClient.SqlCommand(sqlCommand, sqlConnection1)

            Try
                sqlConnection1.Open()
                i = i + cmd.ExecuteNonQuery()
                sqlConnection1.Close()
            Catch ex As Exception
                sqlConnection1.Close()
                If funIsSqlError(ex, 2705) Then i = i - 1
            End Try
        End If

        If i = -3 Then
            IsDone = True
        Else
            IsDone = False
        End If

        Return IsDone
    End Function

    ''' <summary>
    ''' Does no database work. It writes three help settings to the per-user registry subkey, which
    ''' CreateSubKey opens or creates if missing, and copies the same values into the help fields so
    ''' the running instance matches the registry. It always returns True when it completes, and the
    ''' connection arguments are not used.
    ''' </summary>
    Private Function funConvertDatabaseFrom67To70(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim IsDone As Boolean = True

        Dim rkApp As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Directories")
        rkApp.SetValue("HelpFilesLocation", "On-line")
        rkApp.SetValue("HelpFilesViewer", "Help viewer")
        rkApp.SetValue("HelpLanguage", "Polish")
        ' Closing the key releases its handle. There is no Try here, so a registry failure raises
        ' out of the step instead of returning False.
        rkApp.Close()

        _HelpFilesLocation = "On-line"
        _HelpFilesViewer = "Help viewer"
        _HelpLanguage = "Polish"

        Return IsDone
    End Function


#End Region

End Class
#End Region
