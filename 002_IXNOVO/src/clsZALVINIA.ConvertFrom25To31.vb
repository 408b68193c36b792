' Upgrades a vessel's SQL Server database one program version at a time, with one private function
' per version step, each taking the vessel name and the connection string. Each step opens a new
' SqlConnection for each statement and runs ALTER TABLE or CREATE TABLE commands. Where rows must
' be copied, it reads them through a SqlDataReader and writes the updates on separate connections.
' Success is judged differently per step: some sum ExecuteNonQuery results, others track a
' Boolean, and most report the outcome in a message box titled with the vessel name. Steps build
' on each other; for example, the fuel insert in the 2.9 to 3.0 step needs the coal coefficient
' column added by the 2.8 to 2.9 step.
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports DevExpress.Utils
Imports OpenPop.Pop3
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraSpellChecker.Dictionaries
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports EvvotraFTP
Imports DevExpress.XtraScheduler
Imports System.Drawing.Text
Imports System.Net.Mail
Partial Public Class clsZALVINIA

    ''' <summary>
    ''' Empties the engineering report tables, then rebuilds them from every daily report in the
    ''' vessel database. A failed delete stops the conversion and the function returns False.
    ''' </summary>
    Private Function funConvertDailyReportsFrom31To40(
                                     ByVal nVesselName As String,
                                     ByVal nVesselPrefix As String,
                                     ByVal nIsTimetableVessel As Boolean,
                                     ByVal nVesselConnectionString As String) As Boolean

        Dim mCommand As String = ""

        'First - delete all Engineering data (ErrReportItems and ERDetailItems) in particulaar vessel
        Dim mConnectionString As String = ""
        mConnectionString = nVesselConnectionString
        Dim mConnection As New SqlConnection(mConnectionString)

        ' ERReportItems is emptied first; if that delete throws, ERDetailItems is never touched
        ' and False is returned.
        mCommand = "DELETE FROM ERReportItems"

        Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)


        Try

            mConnection.Open()
            mySqlCommand.ExecuteNonQuery()
            mConnection.Close()

        Catch ex As Exception

            mConnection.Close()
            Return False

        End Try


        ' Each delete uses its own connection.
        Dim mConnection1 As New SqlConnection(mConnectionString)

        ' Runs only after ERReportItems was emptied, so a failure here leaves report items gone
        ' but detail items still present, and returns False.
        mCommand = "DELETE FROM ERDetailItems"

        Dim mySqlCommand1 As New SqlClient.SqlCommand(mCommand, mConnection1)


        Try

            mConnection1.Open()
            mySqlCommand1.ExecuteNonQuery()
            mConnection1.Close()

        Catch ex As Exception

            mConnection1.Close()
            Return False

        End Try

        'below goes conversion

        Dim mSqlConnection As New SqlConnection(mConnectionString)

        ' Headers are processed in ascending Count order, and only ItemStamp is selected;
        ' everything else comes from the clsDR built from that stamp together with the prefix, the
        ' timetable flag and the connection string.
        mCommand = "SELECT ItemStamp FROM DRHeaders ORDER BY Count ASC"

        Dim mSqlCommand As New SqlCommand(mCommand, mSqlConnection)

        Try

            mSqlConnection.Open()

            Dim mSqlDataReader As SqlDataReader

            ' nCounterErr and nCounterDet sum the values UpdateNew returns for report and detail
            ' items; nCounterItems is the position inside the current report's DRItemsCollection.
            Dim nCounterErr As Integer = 0
            Dim nCounterDet As Integer = 0
            Dim nCounterItems As Integer = 0

            Dim mDR As clsDR
            Dim mERErr As cls_EngineeringReportReportItem
            Dim mERDet As cls_EngineeringReportDetailItem

            mSqlDataReader = mSqlCommand.ExecuteReader

            While mSqlDataReader.Read

                ' Headers with a NULL ItemStamp are skipped and produce no engineering rows.
                If mSqlDataReader("ItemStamp") IsNot DBNull.Value Then

                    mDR = New clsDR(mSqlDataReader("ItemStamp").ToString, nVesselPrefix, nIsTimetableVessel, nVesselConnectionString, True, False)

                    ' One report item is created per daily report, built from the whole clsDR.
                    mERErr = New cls_EngineeringReportReportItem(mDR)

                    nCounterErr = nCounterErr + mERErr.UpdateNew(False, "")

                    ' Reset for each report so that ElementAt starts at this report's first item
                    ' and then moves in step with i2. Example: a report with 3 items reads
                    ' ElementAt(0), (1) and (2).
                    nCounterItems = 0

                    For i2 = 0 To mDR.DRItems.DRItemsCollection.Count - 1

                        ' Each detail item receives the Value of one collection entry plus the
                        ' header's Status, so every detail of a report shares that report's
                        ' status.
                        mERDet = New cls_EngineeringReportDetailItem(mDR.DRItems.DRItemsCollection.ElementAt(nCounterItems).Value, mDR.DRHeader.Status)

                        nCounterDet = nCounterDet + mERDet.UpdateNew(False, "")

                        nCounterItems = nCounterItems + 1

                    Next

                End If

            End While

            mSqlDataReader.Close()
            mSqlConnection.Close()

            ' True is set only after the reader has gone through every header. If any clsDR load
            ' or UpdateNew throws, the Catch closes the connection and the function returns the
            ' default False, and the rows written before the failure stay in place.
            funConvertDailyReportsFrom31To40 = True

        Catch ex As Exception

            mSqlConnection.Close()

        End Try

    End Function

    ''' <summary>
    ''' Adds ten columns to Status in a single ALTER TABLE and reports the result in a message box.
    ''' With an empty connection string nothing runs, no message appears, and the function returns
    ''' the default False.
    ''' </summary>
    Private Function funConvertDatabaseFrom30To31(ByVal nVesselName As String,
                                     ByVal nVesselConnectionString As String) As Boolean

        Dim nResult As Integer = 0

        If nVesselConnectionString = "" Then

        Else

            Dim mConnectionString As String = ""
            mConnectionString = nVesselConnectionString
            Dim mConnection As New SqlConnection(mConnectionString)

            'Modify STATUS table
            Dim mCommand As String = ""
            ' All ten columns are NOT NULL with defaults, so existing Status rows receive False or
            ' 0 and the alter does not fail on them. Because the columns are added in one
            ' statement, either all of them are added or none are.
            mCommand = "ALTER TABLE Status " &
                                "ADD Status_IsTTVessel bit NOT NULL DEFAULT 'False', " &
                                "Status_StandardDistance real NOT NULL DEFAULT '0', " &
                                "Status_StandardTime real NOT NULL DEFAULT '0', " &
                                "Status_StandardDPercent integer NOT NULL DEFAULT '0', " &
                                "Status_StandardTPercent integer NOT NULL DEFAULT '0', " &
                                "Status_AE_H_FO_Consumption real NOT NULL DEFAULT '0', " &
                                "Status_B_H_FO_Consumption real NOT NULL DEFAULT '0', " &
                                "Status_AE_H_P_Generation real NOT NULL DEFAULT '0', " &
                                "Status_SG_H_P_Generation real NOT NULL DEFAULT '0', " &
                                "Status_StandardRevolutions real NOT NULL DEFAULT '0'"

            Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)
            Try

                mConnection.Open()
                ' ExecuteNonQuery returns -1 for a DDL statement, so success leaves nResult at -1.
                ' An exception, for example when the columns already exist, leaves it at 0.
                nResult = nResult + mySqlCommand.ExecuteNonQuery
                mConnection.Close()

            Catch ex As Exception

                mConnection.Close()

            End Try


            ' Only -1 counts as success, so a second run on an already converted database gets 0
            ' and shows the NOT completed message.
            If nResult = -1 Then

                XtraMessageBox.Show("Database convertion from 3.0 to 3.1 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                funConvertDatabaseFrom30To31 = True

            Else

                XtraMessageBox.Show("Database convertion from 3.0 to 3.1 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

                funConvertDatabaseFrom30To31 = False

            End If

        End If

    End Function


    ''' <summary>
    ''' Inserts the fuel built by clsFuel into Fuels unless a row with its ItemStamp already exists.
    ''' The result is True only when the insert runs. An existing row gives False with no message,
    ''' an error gives False and shows the error, and an empty connection string gives False with
    ''' nothing run.
    ''' </summary>
    Private Function funConvertDatabaseFrom29To30(ByVal nVesselName As String,
                                     ByVal nVesselConnectionString As String) As Boolean

        If nVesselConnectionString = "" Then

        Else

            'add fuels in fuels table
            Dim nFuel As New clsFuel("01LS 080", nVesselConnectionString, "", 3.1144F)

            Dim mConnectionString As String = nVesselConnectionString
            Dim mConnection As New SqlConnection(mConnectionString)

            Dim mCommand As String = "SELECT * FROM Fuels WHERE ItemStamp=@ItemStamp"

            Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)

            mySqlCommand.Parameters.AddWithValue("@ItemStamp", nFuel.ItemStamp)

            Try

                Dim nSqlDataReader As SqlClient.SqlDataReader

                mConnection.Open()

                nSqlDataReader = mySqlCommand.ExecuteReader()

                ' Read returning False means no row matched, so the fuel is added.
                If nSqlDataReader.Read() = False Then

                    ' The reader must be closed before the insert runs on the same connection,
                    ' because SqlClient allows only one open reader per connection unless multiple
                    ' active result sets are enabled; otherwise the insert would throw.
                    nSqlDataReader.Close()

                    ' The insert names no columns, so the eight values must follow the Fuels
                    ' column order, with Fuels_CoalCoeficient last as added by the 2.8 to 2.9
                    ' step. On a database without that column the insert throws and the Catch
                    ' shows the error.
                    mCommand = "INSERT INTO Fuels VALUES (@ItemStamp, @FuelName, @MERefers, @AERefers, @BoilerRefers, @IncineratorRefers, @OtherRefers, @Fuels_CoalCoeficient)"

                    Dim myAddFuelCommand As New SqlClient.SqlCommand(mCommand, mConnection)

                    myAddFuelCommand.Parameters.AddWithValue("@ItemStamp", nFuel.ItemStamp)
                    myAddFuelCommand.Parameters.AddWithValue("@FuelName", nFuel.FuelName)
                    myAddFuelCommand.Parameters.AddWithValue("@MERefers", nFuel.MERefers)
                    myAddFuelCommand.Parameters.AddWithValue("@AERefers", nFuel.AERefers)
                    myAddFuelCommand.Parameters.AddWithValue("@BoilerRefers", nFuel.BoilerRefers)
                    myAddFuelCommand.Parameters.AddWithValue("@IncineratorRefers", nFuel.IncineratorRefers)
                    myAddFuelCommand.Parameters.AddWithValue("@OtherRefers", nFuel.OtherRefers)
                    myAddFuelCommand.Parameters.AddWithValue("@Fuels_CoalCoeficient", nFuel.CF)

                    myAddFuelCommand.ExecuteNonQuery()

                    mConnection.Close()

                    funConvertDatabaseFrom29To30 = True

                Else

                    ' A fuel that is already present is reported as not converted and returns
                    ' False, with no message.
                    mConnection.Close()

                    funConvertDatabaseFrom29To30 = False

                End If

            Catch ex As Exception

                mConnection.Close()

                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                funConvertDatabaseFrom29To30 = False

            End Try

        End If

    End Function


    ''' <summary>
    ''' Adds and fills the coal coefficient column in Fuels, adds DRI_TotalCargoOnBoard, creates
    ''' OPTData and OPTSettings, then copies voyage numbers from DRHeaders into the oil and fuel
    ''' operation tables. Only three of these steps feed the success score in nResult.
    ''' </summary>
    Private Function funConvertDatabaseFrom28To29(ByVal nVesselName As String,
                                     ByVal nVesselConnectionString As String) As Boolean

        ' nResult collects -1 for each counted step: the Fuels alter, the check on the number of
        ' coefficient updates, and the DRItems alter. A total of -3 means all three succeeded.
        Dim nResult As Integer = 0
        Dim nCoalCF As Single = 0
        ' Counts Fuels rows whose update ran without error, whatever their fuel name.
        Dim nConverted As Integer = 0

        Dim mCommand As String = ""

        If nVesselConnectionString = "" Then

        Else

            Dim mConnectionString As String = ""

            'add column to fuel table
            mConnectionString = nVesselConnectionString
            Dim mConnection As New SqlConnection(mConnectionString)

            mCommand = "ALTER TABLE Fuels " &
                                    "ADD Fuels_CoalCoeficient real NOT NULL DEFAULT '0'"

            Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)
            Try

                mConnection.Open()
                ' A DDL statement returns -1 from ExecuteNonQuery; on failure nResult keeps its
                ' previous value.
                nResult = nResult + mySqlCommand.ExecuteNonQuery
                mConnection.Close()

            Catch ex As Exception

                mConnection.Close()

            End Try


            'Set Coal CF to existig fuels.
            Dim nSqlConnection1 As New SqlConnection(mConnectionString)

            ' Every fuel row is read, not only the listed names, and each one gets an UPDATE.
            mCommand = "SELECT * FROM Fuels"

            Dim nSqlCommand1 As New SqlCommand(mCommand, nSqlConnection1)

            Try

                nSqlConnection1.Open()

                Dim nSqlDataReader1 As SqlClient.SqlDataReader

                nSqlDataReader1 = nSqlCommand1.ExecuteReader

                Dim nCommand As String

                While nSqlDataReader1.Read

                    ' nCoalCF starts from the row's own factor, so a fuel name outside this list keeps it.
                    nCoalCF = nSqlDataReader1("Fuels_CoalCoeficient")
                    ' Names must equal these strings exactly. For a column that was just added,
                    ' the value read from the row is its default 0.
                    Select Case nSqlDataReader1("FuelName").ToString

                        ' The four HSFO and LSFO names share one factor; MDO, MDO c/b and MGO
                        ' share another.
                        Case "HSFO 380"
                            nCoalCF = 3.1144

                        Case "LSFO 380"
                            nCoalCF = 3.1144

                        Case "HSFO 180"
                            nCoalCF = 3.1144

                        Case "LSFO 180"
                            nCoalCF = 3.1144


                        Case "MDO"
                            nCoalCF = 3.206

                        Case "MDO c/b"
                            nCoalCF = 3.206

                        Case "MGO"
                            nCoalCF = 3.206

                    End Select

                    nCommand = "UPDATE Fuels SET Fuels_CoalCoeficient=@Fuels_CoalCoeficient WHERE ItemStamp=@ItemStamp"

                    ' Each update uses its own connection, because nSqlConnection1 is occupied by
                    ' the open reader.
                    Dim nSqlConnectionTemp As New SqlConnection(mConnectionString)

                    Try

                        nSqlConnectionTemp.Open()

                        Dim nSqlCommandTemp As New SqlCommand(nCommand, nSqlConnectionTemp)

                        nSqlCommandTemp.Parameters.AddWithValue("@Fuels_CoalCoeficient", nCoalCF)
                        nSqlCommandTemp.Parameters.AddWithValue("@ItemStamp", nSqlDataReader1("ItemStamp").ToString)

                        nSqlCommandTemp.ExecuteNonQuery()

                        ' A row is counted only when ExecuteNonQuery returns without throwing; a
                        ' failed update is not counted and the loop continues with the next fuel.
                        nConverted = nConverted + 1

                        nSqlConnectionTemp.Close()

                    Catch ex As Exception

                        nSqlConnectionTemp.Close()

                    End Try

                End While

                nSqlConnection1.Close()

            Catch ex As Exception

                nSqlConnection1.Close()

            End Try

            ' The fill step counts as a success only when exactly seven updates ran. Example: a
            ' Fuels table of 7 rows, all updated, gives -1 here. A table of 8 rows, even if all
            ' are updated, adds nothing, and the final total cannot reach -3.
            If nConverted = 7 Then

                nResult = nResult - 1

            End If

            'add column to DRItems table
            Dim mConnection1 As New SqlConnection(mConnectionString)

            ' Existing DRItems rows get 0 for the new column through its default.
            mCommand = "ALTER TABLE DRItems " &
                                    "ADD DRI_TotalCargoOnBoard real NOT NULL DEFAULT '0'"

            Dim mySqlCommand1 As New SqlClient.SqlCommand(mCommand, mConnection1)
            Try

                mConnection1.Open()
                nResult = nResult + mySqlCommand1.ExecuteNonQuery
                mConnection1.Close()

            Catch ex As Exception

                mConnection1.Close()

            End Try

            'add OPTData table
            Dim mConnection2 As New SqlConnection(mConnectionString)

            ' CREATE TABLE results are not added to nResult, so a failure here, including a table
            ' that already exists, does not change the reported outcome.
            mCommand = "CREATE TABLE OPTData (" &
                        "OPD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                        "OPD_TmIntegrated real NOT NULL DEFAULT '0', " &
                        "OPD_TmRangeFrom real NOT NULL DEFAULT '0', " &
                        "OPD_TmRangeTo real NOT NULL DEFAULT '0', " &
                        "OPD_TmRangeDescription nvarchar(50) NOT NULL DEFAULT '', " &
                        "OPD_Trim real NOT NULL DEFAULT '0', " &
                        "OPD_Comments nvarchar(MAX) NOT NULL DEFAULT '', " &
                        "PRIMARY KEY(OPD_ItemStamp))"

            Dim mySqlCommand2 As New SqlClient.SqlCommand(mCommand, mConnection2)
            Try

                mConnection2.Open()
                mySqlCommand2.ExecuteNonQuery()
                mConnection2.Close()

            Catch ex As Exception

                mConnection2.Close()

            End Try

            'add OPTSettings table
            Dim mConnection3 As New SqlConnection(mConnectionString)

            ' The three date columns are NOT NULL with no default, so any later insert into
            ' OPTSettings must supply them.
            mCommand = "CREATE TABLE OPTSettings (" &
                            "OPS_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                            "OPS_DateCreated date NOT NULL, " &
                            "OPS_DateFrom date NOT NULL, " &
                            "OPS_DateTo date NOT NULL, " &
                            "OPS_MinPassageHours int NOT NULL DEFAULT '6', " &
                            "OPS_MaxWeatherFactor real NOT NULL DEFAULT '0', " &
                            "OPS_MinTm real NOT NULL DEFAULT '0', " &
                            "OPS_DraftToAverage int NOT NULL DEFAULT '20', " &
                            "OPS_TrimToAverage int NOT NULL DEFAULT '20', " &
                            "OPS_IsTimetable bit NOT NULL DEFAULT 'False', " &
                            "OPS_SinglePassages int NOT NULL DEFAULT '0', " &
                            "OPS_AveragedPassages int NOT NULL DEFAULT '0', " &
                            "OPS_Vessels nvarchar(MAX) NOT NULL DEFAULT '', " &
                            "OPS_Comments nvarchar(MAX) NOT NULL DEFAULT '', " &
                            "PRIMARY KEY(OPS_ItemStamp))"

            Dim mySqlCommand3 As New SqlClient.SqlCommand(mCommand, mConnection3)
            Try

                mConnection3.Open()
                mySqlCommand3.ExecuteNonQuery()
                mConnection3.Close()

            Catch ex As Exception

                mConnection3.Close()

            End Try

            'Verify DROilOperation records.
            Dim nForm As New frmInfoConvertInfo

            ' The progress form is shown modeless and refreshed by hand, because the loop below
            ' keeps the calling thread busy and the form would otherwise not repaint.
            nForm.Text = nVesselName & " - database verification"
            nForm.lblInformation.Text = "Database verification. It can take up to 60 min. Please wait."
            nForm.Show()
            nForm.Refresh()

            Dim mCommand1 As String = ""
            Dim mCommand2 As String = ""
            Dim nCounter As Integer = 0

            mConnectionString = nVesselConnectionString

            Dim mConnectionx As New SqlConnection(mConnectionString)

            ' Each header's owner and charterer voyage numbers are written onto the oil and fuel
            ' operation rows that carry its DRNumber, as in the 2.5 to 2.7 step.
            mCommand1 = "SELECT Number, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders"

            Dim mySqlCommandx As New SqlCommand(mCommand1, mConnectionx)

            Try

                mConnectionx.Open()

                Dim nSqlDataReaderx As SqlDataReader

                nSqlDataReaderx = mySqlCommandx.ExecuteReader

                While nSqlDataReaderx.Read

                    ' Two extra connections are needed per header, because mConnectionx stays
                    ' occupied by the open reader.
                    Dim mConnectionOIL As New SqlConnection(mConnectionString)
                    Dim mConnectionFuel As New SqlConnection(mConnectionString)

                    Try

                        mCommand2 = "UPDATE DROilOperation" &
                                    " SET OwnerVoyageNumber=@OwnerVoyageNumber" &
                                    " , ChartererVoyageNumber=@ChartererVoyageNumber" &
                                    " WHERE DRNumber=@DRNumber"

                        mConnectionOIL.Open()
                        Dim mySqlCommandOIL = New SqlClient.SqlCommand(mCommand2, mConnectionOIL)

                        mySqlCommandOIL.Parameters.AddWithValue("@OwnerVoyageNumber", nSqlDataReaderx("OwnerVoyageNumber").ToString)
                        mySqlCommandOIL.Parameters.AddWithValue("@ChartererVoyageNumber", nSqlDataReaderx("ChartererVoyageNumber").ToString)
                        mySqlCommandOIL.Parameters.AddWithValue("@DRNumber", nSqlDataReaderx("Number").ToString)

                        mySqlCommandOIL.ExecuteNonQuery()
                        ' nCounter rises once per UPDATE that does not throw, even when no rows
                        ' matched, so it reaches twice the header count when everything succeeds.
                        ' Example: 500 headers give 1000.
                        nCounter = nCounter + 1

                        mConnectionOIL.Close()

                    Catch ex As Exception

                        mConnectionOIL.Close()

                    End Try

                    Try

                        mCommand2 = "UPDATE DRFuelOperation" &
                                " SET OwnerVoyageNumber=@OwnerVoyageNumber" &
                                " , ChartererVoyageNumber=@ChartererVoyageNumber" &
                                " WHERE DRNumber=@DRNumber"

                        mConnectionFuel.Open()
                        Dim mySqlCommandFuel = New SqlClient.SqlCommand(mCommand2, mConnectionFuel)

                        mySqlCommandFuel.Parameters.AddWithValue("@OwnerVoyageNumber", nSqlDataReaderx("OwnerVoyageNumber").ToString)
                        mySqlCommandFuel.Parameters.AddWithValue("@ChartererVoyageNumber", nSqlDataReaderx("ChartererVoyageNumber").ToString)
                        mySqlCommandFuel.Parameters.AddWithValue("@DRNumber", nSqlDataReaderx("Number").ToString)

                        mySqlCommandFuel.ExecuteNonQuery()
                        nCounter = nCounter + 1

                        mConnectionFuel.Close()

                    Catch ex As Exception

                        mConnectionFuel.Close()

                    End Try

                    ' The label shows this running count; nothing from this block feeds nResult.
                    nForm.lblConverted.Text = nCounter.ToString
                    nForm.Refresh()

                End While

                nSqlDataReaderx.Close()

                mConnectionx.Close()

            Catch ex As Exception

                mConnectionx.Close()

            End Try

            nForm.Close()

        End If

        ' This check sits outside the connection-string test, so an empty string leaves nResult at
        ' 0 and shows the NOT completed message. Example: if both alters succeed and Fuels holds 7
        ' rows, all updated, the total is 0 - 1 - 1 - 1 = -3.
        If nResult = -3 Then

            XtraMessageBox.Show("Database convertion from 2.8 to 2.9 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

            funConvertDatabaseFrom28To29 = True

        Else

            XtraMessageBox.Show("Database convertion from 2.8 to 2.9 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

            funConvertDatabaseFrom28To29 = False

        End If

    End Function

    ''' <summary>
    ''' Creates DRStoppages, adds TAH_Clipping to TAHeaders, then reports the result. Only the
    ''' CREATE TABLE decides nResult; the TAHeaders alter can fail without changing it.
    ''' </summary>
    Private Function funConvertDatabaseFrom27To28(ByVal nVesselName As String,
                                   ByVal nVesselConnectionString As String) As Boolean

        ' Starts True, so an empty connection string skips all the work yet still shows the
        ' completed message and returns True.
        Dim nResult As Boolean = True

        If nVesselConnectionString = "" Then

        Else

            Dim mConnectionString As String = ""

            mConnectionString = nVesselConnectionString
            Dim mConnection As New SqlConnection(mConnectionString)

            ' IsDeleted and DRS_StoppageDate are NOT NULL with no default, so inserts into
            ' DRStoppages must always provide them.
            Dim mCommand As String = "CREATE TABLE DRStoppages (" &
                        "DRS_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                        "DRS_DRItemItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                        "DRS_DRNumber nvarchar(20) NOT NULL DEFAULT '', " &
                        "DRS_OwnerVoyageNumber nvarchar(20) NOT NULL DEFAULT '', " &
                        "DRS_ChartererVoyageNumber nvarchar(20) NOT NULL DEFAULT '', " &
                        "DRS_StoppageKind nvarchar(30) NOT NULL DEFAULT '', " &
                        "DRS_StoppageDate datetime NOT NULL, " &
                        "DRS_StoppagePlace nvarchar(100) NOT NULL DEFAULT '', " &
                        "DRS_HourFrom nvarchar(5) NOT NULL DEFAULT '', " &
                        "DRS_HourTo nvarchar(5) NOT NULL DEFAULT '', " &
                        "DRS_Comments nvarchar(MAX) NOT NULL DEFAULT '', " &
                        "IsDeleted bit NOT NULL, " &
                        "PRIMARY KEY(DRS_ItemStamp))"

            Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)
            Try

                mConnection.Open()
                mySqlCommand.ExecuteNonQuery()
                mConnection.Close()
                nResult = True

            Catch ex As Exception

                mConnection.Close()
                ' A failed create, for example on a database that already has DRStoppages, makes
                ' the whole step report NOT completed.
                nResult = False

            End Try

            'add column to TAHeaders table
            Dim mConnection2 As New SqlConnection(mConnectionString)

            ' Existing TAHeaders rows get an empty string through the default.
            mCommand = "ALTER TABLE TAHeaders " &
                        "ADD TAH_Clipping nvarchar(50) NOT NULL DEFAULT ''"

            Dim mySqlCommand2 As New SqlClient.SqlCommand(mCommand, mConnection2)
            Try

                mConnection2.Open()
                mySqlCommand2.ExecuteNonQuery()
                mConnection2.Close()

            Catch ex As Exception

                mConnection2.Close()

            End Try

        End If

        If nResult = True Then

            XtraMessageBox.Show("Database convertion from 2.7 to 2.8 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else

            XtraMessageBox.Show("Database convertion from 2.7 to 2.8 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        funConvertDatabaseFrom27To28 = nResult

    End Function
    ''' <summary>
    ''' Adds DRH_TimeType and DRI_TimeType, then copies owner and charterer voyage numbers from each
    ''' DRHeaders row onto the matching DROilOperation and DRFuelOperation rows. The result is False
    ''' if any update or the header read throws; the two alters do not affect it, and no message box
    ''' is shown.
    ''' </summary>
    Private Function funConvertDatabaseFrom25To27(ByVal nVesselName As String,
                                     ByVal nVesselConnectionString As String) As Boolean

        Dim mCommandx As String = ""
        Dim mCommandxx As String = ""
        Dim nConverted As Integer = 0
        ' Starts True and is only ever cleared, so one failing update among many returns False
        ' even though all the others were applied. An empty connection string returns True with
        ' nothing done.
        Dim nResult As Boolean = True

        If nVesselConnectionString = "" Then

        Else

            Dim mConnectionString As String = ""

            'add column to DRHeader table
            mConnectionString = nVesselConnectionString
            Dim mConnection As New SqlConnection(mConnectionString)

            ' Through the default, every existing header gets CET, and later inserts that omit the
            ' column get it too.
            Dim mCommand As String = "ALTER TABLE DRHeaders " &
                                    "ADD DRH_TimeType nvarchar(5) NOT NULL DEFAULT 'CET'"

            Dim mySqlCommand As New SqlClient.SqlCommand(mCommand, mConnection)
            Try

                mConnection.Open()
                mySqlCommand.ExecuteNonQuery()
                mConnection.Close()

            Catch ex As Exception

                mConnection.Close()

            End Try

            'add column to DRItems table
            Dim mConnection1 As New SqlConnection(mConnectionString)

            mCommand = "ALTER TABLE DRItems " &
                                    "ADD DRI_TimeType nvarchar(5) NOT NULL DEFAULT 'CET'"

            Dim mySqlCommand1 As New SqlClient.SqlCommand(mCommand, mConnection1)
            Try

                mConnection1.Open()
                mySqlCommand1.ExecuteNonQuery()
                mConnection1.Close()

            Catch ex As Exception

                mConnection1.Close()

            End Try

            'return owner and charterer fro DRHeaders table to DROilTables
            Dim nForm As New frmInfoConvertInfo

            nForm.Text = nVesselName & " - database convertion"
            nForm.lblInformation.Text = "Database convertion from 2.5 to 2.7. It can take up to 60 min. Please wait."
            nForm.Show()
            nForm.Refresh()

            mConnectionString = nVesselConnectionString

            Dim mConnectionx As New SqlConnection(mConnectionString)

            mCommandx = "SELECT Number, OwnerVoyageNumber, ChartererVoyageNumber FROM DRHeaders"

            Dim mySqlCommandx As New SqlCommand(mCommandx, mConnectionx)

            Try

                mConnectionx.Open()

                Dim nSqlDataReaderx As SqlDataReader

                nSqlDataReaderx = mySqlCommandx.ExecuteReader

                While nSqlDataReaderx.Read

                    ' New connections are created per header, because mConnectionx holds the open
                    ' reader for the whole loop.
                    Dim mConnectionOIL As New SqlConnection(mConnectionString)
                    Dim mConnectionFuel As New SqlConnection(mConnectionString)

                    Try

                        ' Rows are matched by DRNumber alone, so every operation row with that
                        ' number gets the header's voyage numbers. A header with no such rows
                        ' updates nothing and is still counted.
                        mCommandxx = "UPDATE DROilOperation" &
                                    " SET OwnerVoyageNumber=@OwnerVoyageNumber" &
                                    " , ChartererVoyageNumber=@ChartererVoyageNumber" &
                                    " WHERE DRNumber=@DRNumber"

                        mConnectionOIL.Open()
                        Dim mySqlCommandOIL = New SqlClient.SqlCommand(mCommandxx, mConnectionOIL)

                        mySqlCommandOIL.Parameters.AddWithValue("@OwnerVoyageNumber", nSqlDataReaderx("OwnerVoyageNumber").ToString)
                        mySqlCommandOIL.Parameters.AddWithValue("@ChartererVoyageNumber", nSqlDataReaderx("ChartererVoyageNumber").ToString)
                        mySqlCommandOIL.Parameters.AddWithValue("@DRNumber", nSqlDataReaderx("Number").ToString)

                        mySqlCommandOIL.ExecuteNonQuery()
                        ' The two updates for a header run independently; a failure in the oil
                        ' update does not stop the fuel update.
                        nConverted = nConverted + 1

                        mConnectionOIL.Close()

                    Catch ex As Exception

                        mConnectionOIL.Close()
                        nResult = False

                    End Try

                    Try

                        mCommandxx = "UPDATE DRFuelOperation" &
                                " SET OwnerVoyageNumber=@OwnerVoyageNumber" &
                                " , ChartererVoyageNumber=@ChartererVoyageNumber" &
                                " WHERE DRNumber=@DRNumber"

                        mConnectionFuel.Open()
                        Dim mySqlCommandFuel = New SqlClient.SqlCommand(mCommandxx, mConnectionFuel)

                        mySqlCommandFuel.Parameters.AddWithValue("@OwnerVoyageNumber", nSqlDataReaderx("OwnerVoyageNumber").ToString)
                        mySqlCommandFuel.Parameters.AddWithValue("@ChartererVoyageNumber", nSqlDataReaderx("ChartererVoyageNumber").ToString)
                        mySqlCommandFuel.Parameters.AddWithValue("@DRNumber", nSqlDataReaderx("Number").ToString)

                        mySqlCommandFuel.ExecuteNonQuery()
                        nConverted = nConverted + 1

                        mConnectionFuel.Close()

                    Catch ex As Exception

                        mConnectionFuel.Close()
                        nResult = False

                    End Try

                    ' Shows progress as a running count of successful updates, two per header when
                    ' both succeed.
                    nForm.lblConverted.Text = nConverted.ToString
                    nForm.Refresh()

                End While

                nSqlDataReaderx.Close()

                mConnectionx.Close()

            Catch ex As Exception

                mConnectionx.Close()
                ' A failure while reading headers ends the loop early, and the updates already
                ' made remain.
                nResult = False

            End Try

            nForm.Close()

        End If

        funConvertDatabaseFrom25To27 = nResult

    End Function

End Class
