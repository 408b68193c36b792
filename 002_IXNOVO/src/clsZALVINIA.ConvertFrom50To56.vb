' Brings a vessel's SQL Server database up from schema 5.0 to 5.6, one function per version step,
' with the 5.5-to-5.6 step also touching the shared vessels database. Most steps open a new
' connection for each DDL statement and add the ExecuteNonQuery result to a running total. DDL
' returns -1, so the expected total is minus the number of statements. Some steps also count an
' error saying the column or table already exists as -1, so a rerun still passes. The 5.1-to-5.2
' step instead copies draft values between records and compares their returned values. Every other
' step reports its outcome in a message box, and each function returns a Boolean.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Convert database from 5.5 to 5.6"

    ''' <summary>
    ''' Runs twelve steps, each worth -1 in ExecuteAllCodes when it succeeds or was already applied,
    ''' so only a total of -12 counts as a full conversion. The first two steps use the vessels
    ''' database string and the rest use the vessel string. An empty string skips its steps, which
    ''' leaves the total short of -12 and gives a failure report.
    ''' </summary>
    Private Function funConvertDatabaseFrom55To56(ByVal nVesselName As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        ' The initial True never decides the result, since both branches at the end assign the
        ' return value again.
        funConvertDatabaseFrom55To56 = True

        Dim connection As SqlConnection
        Dim command As SqlCommand
        Dim text As String
        ' Running total of step results; each successful ALTER or CREATE adds -1 through
        ' ExecuteNonQuery, and the fixed-message handlers add the same -1 for work already done.
        Dim ExecuteAllCodes As Integer = 0

        '// EXECUTE ALTER TABLE
        'Execute on Ports table on Vessels  DB
        If nVesselsConnectionString <> "" Then
            ' text holds the connection string only long enough to build the connection, then is
            ' reused for the SQL statement.
            text = nVesselsConnectionString
            connection = New SqlConnection(text)

            'IsEUPort, IsEUPortToDate, EUPortToDate
            text = "ALTER TABLE Ports ADD IsEUPort bit NOT NULL DEFAULT 'False', IsEUPortToDate bit NOT NULL DEFAULT 'False', EUPortToDate date NOT NULL DEFAULT GETDATE()"
            ' With NOT NULL and a default, SQL Server fills existing Ports rows with False for
            ' both flags and the conversion day for EUPortToDate.
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                ' Closing in the handler too means a failed statement does not leave this
                ' connection open before the next step builds its own.
                connection.Close()
                ' Each message names a different column, so one error adds at most -1; any other
                ' error, such as a missing Ports table, adds nothing and the step counts as
                ' failed.
                If ex.Message = "Column names in each table must be unique. Column name 'IsEUPort' in table 'Ports' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
                If ex.Message = "Column names in each table must be unique. Column name 'IsEUPortToDate' in table 'Ports' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
                If ex.Message = "Column names in each table must be unique. Column name 'EUPortToDate' in table 'Ports' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.MAU_UnitTitleEng, .MAU_DateModified
        If nVesselsConnectionString <> "" Then
            text = nVesselsConnectionString
            connection = New SqlConnection(text)

            ' DEFAULT 0 on a datetime gives existing MAUnits rows 1900-01-01, SQL Server's day
            ' zero; MAU_UnitTitleEng starts as an empty string.
            text = "ALTER TABLE MAUnits ADD MAU_UnitTitleEng nvarchar(100) NOT NULL DEFAULT '', MAU_DateModified datetime NOT NULL DEFAULT 0"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                ' Only a column that already exists counts the step as done.
                If ex.Message = "Column names in each table must be unique. Column name 'MAU_UnitTitleEng' in table 'MAUnits' is specified more than once." OrElse
                    ex.Message = "Column names in each table must be unique. Column name 'MAU_DateModified' in table 'MAUnits' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.MAA_DateModified
        If nVesselConnectionString <> "" Then
            ' From here on every step targets the single-vessel database rather than the shared
            ' vessels database.
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' Existing address rows get datetime 0, i.e. 1900-01-01, in the new column.
            text = "ALTER TABLE MAAddresses ADD MAA_DateModified datetime NOT NULL DEFAULT 0"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                If ex.Message = "Column names in each table must be unique. Column name 'MAA_DateModified' in table 'MAAddresses' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.ERI_AlterNumber
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE ERItems ADD ERI_AlterNumber nvarchar(10) NOT NULL DEFAULT ''"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                If ex.Message = "Column names in each table must be unique. Column name 'ERI_AlterNumber' in table 'ERItems' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.DRI_PortPrefix
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE DRItems ADD DRI_PortPrefix nvarchar(10) NOT NULL DEFAULT ''"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                If ex.Message = "Column names in each table must be unique. Column name 'DRI_PortPrefix' in table 'DRItems' is specified more than once." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '// CREATE TABLES
        '.PRT_
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' This Ports table is created in the vessel database with PRT_-prefixed columns keyed
            ' by PRT_ItemStamp, separate from the Ports table altered in the vessels database
            ' above.
            text = "CREATE TABLE Ports " &
            "(" &
            "PRT_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "PRT_PortName nvarchar(100) NOT NULL DEFAULT ''," &
            "PRT_PortCountry nvarchar(100) NOT NULL DEFAULT ''," &
            "PRT_PortPrefix nvarchar(10) NOT NULL DEFAULT '', " &
            "PRT_IsEUPort bit NOT NULL DEFAULT 'False', PRT_IsEUPortToDate bit NOT NULL DEFAULT 'False', PRT_EUPortToDate date NOT NULL DEFAULT GETDATE(), " &
            "PRIMARY KEY(PRT_ItemStamp)" &
            ")"
            command = New SqlCommand(text, connection)

            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                ' Only an existing table counts as done, so a vessel database that already holds
                ' Ports from an earlier run can still reach -12.
                If ex.Message = "There is already an object named 'Ports' in the database." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.RCR_
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' RCRemoteCommands is keyed by RCR_ItemStamp; the quoted '0' defaults convert
            ' implicitly to integer, and the MAX columns allow unbounded text.
            text = "CREATE TABLE RCRemoteCommands " &
            "(" &
            "RCR_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "RCR_CommandCount integer NOT NULL DEFAULT '0', " &
            "RCR_CommandDate date NOT NULL DEFAULT GETDATE(), " &
            "RCR_CommandDBSystem nvarchar(10) NOT NULL DEFAULT '', RCR_CommandNumber integer NOT NULL DEFAULT '0', RCR_CommandName nvarchar(255) NOT NULL DEFAULT '', RCR_CommandReceiver nvarchar(100) NOT NULL DEFAULT '', RCR_CommandStation nvarchar(MAX) NOT NULL DEFAULT '', RCR_CommandScriptFile nvarchar(MAX) NOT NULL DEFAULT '', " &
            "PRIMARY KEY(RCR_ItemStamp)" &
            ")"
            command = New SqlCommand(text, connection)

            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                If ex.Message = "There is already an object named 'RCRemoteCommands' in the database." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        '.Status
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' ALTER COLUMN to NOT NULL fails if the column already holds NULLs. That error, like
            ' any other here, leaves the total short.
            text = "ALTER TABLE DRHeaders ALTER COLUMN Status nvarchar(30) NOT NULL"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If

        '.ERR_HireStatus
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' Same rule as the DRHeaders step: no error here is recognised, and since no step can
            ' add more than -1, any failure in one of these three column changes rules out the -12
            ' total.
            text = "ALTER TABLE ERReportItems ALTER COLUMN ERR_HireStatus nvarchar(30) NOT NULL"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If

        '.ERD_HireStatus
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE ERDetailItems ALTER COLUMN ERD_HireStatus nvarchar(30) NOT NULL"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes += command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If

        'Update Address Items
        If nVesselConnectionString <> "" Then
            Dim ErrorCounter As Integer = 0
            Dim UpdateCounter As Integer = 0
            Dim NewAddressNumber As String = ""
            ' Each loaded address whose VOYAddressNumber is not "90000" is renumbered from 99001
            ' upward and saved.
            Dim AddressesList As New clsMAAddressList(True, False, nVesselConnectionString)
            For i = 0 To AddressesList.Count - 1
                If AddressesList(i).VOYAddressNumber <> "90000" Then

                    UpdateCounter += 1
                    ' UpdateCounter advances only on renumbered rows, so for addresses numbered
                    ' 90000, 12 and 15 the second and third become 99001 and 99002.
                    NewAddressNumber = CStr(99000 + UpdateCounter)
                    AddressesList(i).VOYAddressNumber = NewAddressNumber
                    ' Both save calls feed ErrorCounter; their return values are summed, not
                    ' tested one by one.
                    ErrorCounter += AddressesList(i).UpdateEdit(False, False, "")
                    ErrorCounter += AddressesList(i).UpdateDelete(False, False, "")

                End If
            Next
            ' The step counts as done only when the returned values total twice the renumbered
            ' count, e.g. 4 for two addresses; an empty list, or one holding only 90000, passes
            ' with 0 = 0.
            If ErrorCounter = 2 * UpdateCounter Then
                ExecuteAllCodes -= 1
            End If
        End If

        'Update Fuels Items
        If nVesselConnectionString <> "" Then
            Dim ErrorCounter As Integer = 0
            Dim FuelsList As New clsFuels(nVesselConnectionString)
            For i = 0 To FuelsList.FuelsCollection.Count - 1
                Dim FuelName As String
                ' Entries are read by position with ElementAt, and the key is the fuel name
                ' matched below.
                Dim Oneentry As KeyValuePair(Of String, clsFuel) = FuelsList.FuelsCollection.ElementAt(i)
                FuelName = Oneentry.Key


                ' Five fuel names get CF 3.114 and are saved without export; MDO, MDO c/b and MGO
                ' have empty branches and stay unchanged, as does any name not listed.
                Select Case FuelName
                    Case "LSFO 180"
                        FuelsList.FuelsCollection.Item("LSFO 180").CF = 3.114F
                        ErrorCounter += FuelsList.FuelsCollection.Item("LSFO 180").UpdateEditWithoutExport(False, "")
                    Case "LSFO 380"
                        FuelsList.FuelsCollection.Item("LSFO 380").CF = 3.114F
                        ErrorCounter += FuelsList.FuelsCollection.Item("LSFO 380").UpdateEditWithoutExport(False, "")
                    Case "MDO"
                    Case "01LS 080"
                        FuelsList.FuelsCollection.Item("01LS 080").CF = 3.114F
                        ErrorCounter += FuelsList.FuelsCollection.Item("01LS 080").UpdateEditWithoutExport(False, "")
                    Case "HSFO 180"
                        FuelsList.FuelsCollection.Item("HSFO 180").CF = 3.114F
                        ErrorCounter += FuelsList.FuelsCollection.Item("HSFO 180").UpdateEditWithoutExport(False, "")
                    Case "MDO c/b"
                    Case "MGO"
                    Case "HSFO 380"
                        FuelsList.FuelsCollection.Item("HSFO 380").CF = 3.114F
                        ErrorCounter += FuelsList.FuelsCollection.Item("HSFO 380").UpdateEditWithoutExport(False, "")
                End Select
            Next
            ' Success needs the save calls' returns to total exactly 5, as when all five listed
            ' fuels exist and each save returns 1; with fewer listed fuels present, that case
            ' falls short.
            If ErrorCounter = 5 Then
                ExecuteAllCodes -= 1
            End If
        End If

        ' Twelve steps at -1 each; a skipped, failed or unrecognised step leaves the total above
        ' -12 and selects the failure message.
        If ExecuteAllCodes = -12 Then
            XtraMessageBox.Show("Database convertion from 5.5 to 5.6 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom55To56 = True
        Else
            XtraMessageBox.Show("Database convertion from 5.5 to 5.6 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom55To56 = False
        End If

    End Function

#End Region

#Region "Convert database from 5.4 to 5.5"

    ''' <summary>
    ''' Adds three real columns to each of two report tables, expecting -1 per ALTER for a total of
    ''' -2. No error message is recognised, so on a database that already has the columns the step
    ''' adds 0 and the function reports failure.
    ''' </summary>
    Private Function funConvertDatabaseFrom54To55(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean
        funConvertDatabaseFrom54To55 = True

        Dim connection As SqlConnection
        Dim command As SqlCommand
        Dim text As String
        Dim ExecuteAllCodes As Integer = 0

        '// EXECUTE ALTER TABLE

        'ERReportItems
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' Existing report rows get 0 in each new column through the NOT NULL default.
            text = "ALTER TABLE ERReportItems ADD ERR_OLBOWTHBIO046 real NOT NULL DEFAULT '0', ERR_OLGEARML680 real NOT NULL DEFAULT '0', ERR_OLGEARML1000 real NOT NULL DEFAULT '0'"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If

        'ERDetailItems
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE ERDetailItems ADD ERD_OLBOWTHBIO046 real NOT NULL DEFAULT '0', ERD_OLGEARML680 real NOT NULL DEFAULT '0', ERD_OLGEARML1000 real NOT NULL DEFAULT '0'"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If


        ' -2 means both ALTER statements ran; a missing table or empty connection string leaves
        ' the total higher.
        If ExecuteAllCodes = -2 Then
            XtraMessageBox.Show("Database convertion from 5.4 to 5.5 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom54To55 = True
        Else
            XtraMessageBox.Show("Database convertion from 5.4 to 5.5 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom54To55 = False
        End If

    End Function
#End Region

#Region "Convert database from 5.3 to 5.4"

    ''' <summary>
    ''' Adds date-range columns to Documents and creates TADocuments, expecting -2. Only the table
    ''' step accepts an already-exists error, so a repeated run fails at the Documents step.
    ''' </summary>
    Private Function funConvertDatabaseFrom53To54(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean
        funConvertDatabaseFrom53To54 = True

        Dim connection As SqlConnection
        Dim command As SqlCommand
        Dim text As String
        Dim ExecuteAllCodes As Integer = 0

        '// EXECUTE ALTER TABLE

        'Documents
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            ' Existing documents get IsActiveInDateRange False and both dates set to the day of
            ' conversion.
            text = "ALTER TABLE Documents ADD IsActiveInDateRange bit NOT NULL DEFAULT 'False', ActiveFromDate date NOT NULL DEFAULT GETDATE(), ActiveToDate date NOT NULL DEFAULT GETDATE() "
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If


        '// CREATE TABLES

        'TADocuments
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)


            ' Four columns keyed by TAD_ItemStamp, with TAD_IsDeleted defaulting to False and the
            ' other stamps to empty strings.
            text = "CREATE TABLE " & "TADocuments" & " " &
            "(" &
            "TAD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "TAD_TaskItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "TAD_DocumentItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "TAD_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "PRIMARY KEY(TAD_ItemStamp)" &
            ")"
            command = New SqlCommand(text, connection)

            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
                ' An existing TADocuments table counts as done, adding the -1 the CREATE would
                ' have returned.
                If ex.Message = "There is already an object named 'TADocuments' in the database." Then
                    ExecuteAllCodes -= 1
                End If
            End Try

        End If

        If ExecuteAllCodes = -2 Then
            XtraMessageBox.Show("Database convertion from 5.3 to 5.4 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom53To54 = True
        Else
            XtraMessageBox.Show("Database convertion from 5.3 to 5.4 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom53To54 = False
        End If

    End Function
#End Region

#Region "Convert database from 5.2 to 5.3"

    ''' <summary>
    ''' A single ALTER, so -1 is the only passing total; any error, including a column that already
    ''' exists, adds 0 and reports failure.
    ''' </summary>
    Private Function funConvertDatabaseFrom52To53(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean
        funConvertDatabaseFrom52To53 = True

        Dim connection As SqlConnection
        Dim command As SqlCommand
        Dim text As String
        Dim ExecuteAllCodes As Integer = 0

        '// EXECUTE ALTER TABLE

        'MADrawings
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE MADrawings ADD MAD_ComponentItemStamp nvarchar(50) NOT NULL DEFAULT ''"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try


        End If

        If ExecuteAllCodes = -1 Then
            XtraMessageBox.Show("Database convertion from 5.2 to 5.3 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom52To53 = True
        Else
            XtraMessageBox.Show("Database convertion from 5.2 to 5.3 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom52To53 = False
        End If

    End Function
#End Region

#Region "Convert database from 5.1 to 5.2"

    ''' <summary>
    ''' Copies draft values from each Port item onto the non-Port items after it and onto their
    ''' engineering report detail records, showing a progress form meanwhile. It returns True only
    ''' when every expected update's returned value adds up, and shows no message box.
    ''' </summary>
    Public Function funConvertDatabaseFrom51To52(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean
        ' Drafts carried from the most recent Port item; items met before any Port get 0.
        Dim DRDraftFWD As Single = 0.0
        Dim DRDraftAFT As Single = 0.0
        ' Two updates expected per non-Port item: its own draft record and the matching
        ' engineering detail record.
        Dim NumberOfAllDrItems As Integer = 0
        Dim ExecuteAllDrItems As Integer = 0
        Dim FinishWithCodeExecution As Boolean = False

        'SHOW PLEASE WAIT INFO FOR USER AND UPDATE PROGRESSBAR
        Dim frm As New frmInfoConvertInfo
        frm.Show()
        frm.Refresh()

        '// UPDATE DR ITEMS
        Dim DRItemsList As New clsDRItems(nVesselConnectionString, False)
        ' Walks items in the collection's enumeration order, so which Port's drafts an item
        ' receives depends on that order; e.g. a Port with 5.2 and 6.1 followed by two other items
        ' gives both 5.2 and 6.1 and an expected count of 4.
        For i = 0 To DRItemsList.DRItemsCollection.Count - 1
            If DRItemsList.DRItemsCollection.ElementAt(i).Value.Type = "Port" Then
                DRDraftFWD = DRItemsList.DRItemsCollection.ElementAt(i).Value.DraftFWD
                DRDraftAFT = DRItemsList.DRItemsCollection.ElementAt(i).Value.DraftAFT
            End If
            If DRItemsList.DRItemsCollection.ElementAt(i).Value.Type <> "Port" Then
                NumberOfAllDrItems = NumberOfAllDrItems + 2
                DRItemsList.DRItemsCollection.ElementAt(i).Value.DraftFWD = DRDraftFWD
                DRItemsList.DRItemsCollection.ElementAt(i).Value.DraftAFT = DRDraftAFT
                ExecuteAllDrItems = ExecuteAllDrItems + DRItemsList.DRItemsCollection.ElementAt(i).Value.UpdateEditDrafts()

                'ALSO FOR ERDI
                Dim ERDItem As New cls_EngineeringReportDetailItem(DRItemsList.DRItemsCollection.ElementAt(i).Value.ItemStamp, nVesselConnectionString)
                ERDItem.DraftFWD = DRDraftFWD
                ERDItem.DraftAFT = DRDraftAFT
                ExecuteAllDrItems = ExecuteAllDrItems + ERDItem.UpdateEditDrafts()

            End If

            'UPDATE PROGRESS BAR
            frm.lblConverted.Text = i.ToString
            frm.Refresh()
        Next
        ' The form closes before the result is computed.
        frm.Close()

        ' An empty collection or one holding only Port items gives 0 = 0 and returns True.
        If NumberOfAllDrItems = ExecuteAllDrItems Then
            FinishWithCodeExecution = True
        Else
            FinishWithCodeExecution = False
        End If

        Return FinishWithCodeExecution

    End Function

#End Region

#Region "Convert database from 5.0 to 5.1"

    ''' <summary>
    ''' Same pattern as the 5.4-to-5.5 step with a different set of three real columns per table; it
    ''' expects -2 and has no already-exists handling.
    ''' </summary>
    Private Function funConvertDatabaseFrom50To51(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean
        funConvertDatabaseFrom50To51 = True

        Dim connection As SqlConnection
        Dim command As SqlCommand
        Dim text As String
        Dim ExecuteAllCodes As Integer = 0

        '// EXECUTE ALTER TABLE
        '// ERR_ columns
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE ERReportItems ADD ERR_OLSTTUBBIO100 real NOT NULL DEFAULT '0', ERR_OLSTTUBBIO068 real NOT NULL DEFAULT '0', ERR_OLGEARML068 real NOT NULL DEFAULT '0'"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If

        '// ERD_ columns
        If nVesselConnectionString <> "" Then
            text = nVesselConnectionString
            connection = New SqlConnection(text)

            text = "ALTER TABLE ERDetailItems ADD ERD_OLSTTUBBIO100 real NOT NULL DEFAULT '0', ERD_OLSTTUBBIO068 real NOT NULL DEFAULT '0', ERD_OLGEARML068 real NOT NULL DEFAULT '0'"
            command = New SqlCommand(text, connection)
            Try
                connection.Open()
                ExecuteAllCodes = ExecuteAllCodes + command.ExecuteNonQuery()
                connection.Close()
            Catch ex As Exception
                connection.Close()
            End Try

        End If


        ' Both ALTER statements must return -1; any error leaves that step at 0 and selects the
        ' failure message.
        If ExecuteAllCodes = -2 Then
            XtraMessageBox.Show("Database convertion from 5.0 to 5.1 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom50To51 = True
        Else
            XtraMessageBox.Show("Database convertion from 5.0 to 5.1 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            funConvertDatabaseFrom50To51 = False
        End If

    End Function

#End Region

End Class
