' Upgrades a vessel database, and optionally a second shared database, to the 4.1 schema by
' sending fixed CREATE TABLE statements and one ALTER TABLE through ADO.NET SqlClient. Control
' runs straight down one function in a fixed order: eight shared-table steps when both connection
' strings are given, then twenty vessel-table steps, then the Status column change, then a tally.
' Each step builds its own SqlConnection and SqlCommand, then opens, executes and closes, and
' catches any exception raised from Open onward. A failed step therefore never stops the next one.
' Only the vessel steps record 1, 0 or -1 in their own Integer, and those 21 values alone decide
' the Boolean result. funIsSqlError is the small helper the vessel steps use to classify an
' exception by the server error number carried on a SqlException.
Imports System.Data.SqlClient

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Version4.0 Database Upgrade"

    ''' <summary>
    ''' Brings one vessel's database up to version 4.1 by creating tables and adding Status columns.
    ''' It returns True only when every counted step created its object, or when every object
    ''' already existed. A failure in one step does not stop later steps, because each step has its
    ''' own connection and its own Try.
    ''' </summary>
    Private Function funConvertDatabaseFrom31To41(ByVal nVesselPrefix As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        ' Collects one vbLf-terminated line per reported step, and nothing is ever removed from
        ' it. On a database where every object is new and both strings are set, it ends with 27
        ' lines: eight shared-table lines plus nineteen vessel lines. DRMonitoring and Status add
        ' a line only on failure. The Case 21 branch adds nothing, so 27 is the full count for
        ' that run.
        Dim strLogReport As String = ""
        ' Starts as True but never reaches Return unchanged. Each of the three Select Case
        ' branches at the end assigns it, so the result depends only on the final tally and not on
        ' this initial value.
        Dim returnValue As Boolean = True

        ' The shared tables are attempted only when both connection strings are non-empty. In VB a
        ' Nothing string compares equal to "", so Nothing also skips this block. The vessel steps
        ' below run either way.
        If (nVesselConnectionString <> "" And nVesselsConnectionString <> "") Then

            ' The shared tables go to the database named by the third parameter, and every step
            ' after the End If uses the second. The statements name no database, so swapping the
            ' two arguments would put each group of tables into the other database.
            Dim nShipsConnectionString As String = nVesselsConnectionString
            ' Building a SqlConnection parses the string but does not contact the server. A string
            ' with an unknown or malformed keyword throws ArgumentException here, before any Try,
            ' and that exception leaves the function. An empty string would parse, but the If
            ' above already excludes it.
            Dim nSQLShips As New SqlConnection(nShipsConnectionString)

            ' Shared-table steps never feed the return value. Their outcome only adds a line to
            ' strLogReport, so a failure here cannot make the method return False.
            Dim nstrSQLShips1 As String = "CREATE TABLE MAUnits (MAU_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAU_IsDeleted bit NOT NULL DEFAULT 'False', " &
                "MAU_UnitTitle nvarchar(100) NOT NULL DEFAULT '', MAU_UnitDescription nvarchar(200) NOT NULL DEFAULT '', PRIMARY KEY(MAU_ItemStamp))"
            ' The command is bound to its connection at construction, so opening that connection
            ' is all ExecuteNonQuery needs. The default CommandTimeout of 30 seconds applies. A
            ' CREATE that waits longer, for example on a lock, throws and is logged as an error
            ' rather than as already existing.
            Dim nCMD1ShipReport As New SqlCommand(nstrSQLShips1, nSQLShips)
            ' Each step follows the same pattern: open, execute, close, then log. The log line and
            ' any success flag come after ExecuteNonQuery, so a throw skips both.
            Try
                ' Open sits inside the Try. An unreachable server, rejected credentials or a
                ' missing database therefore all land in the Catch and are logged as NOT created,
                ' and none of them stops the remaining shared steps or the vessel steps.
                nSQLShips.Open()
                ' The integer ExecuteNonQuery returns is discarded. A DDL statement reports no
                ' affected rows, so the only success signal is that no exception was raised. An
                ' existing table with the same name counts as present whatever its columns are,
                ' because the server rejects CREATE TABLE on the name alone.
                nCMD1ShipReport.ExecuteNonQuery()
                ' With default pooling, Close hands the physical connection back to the pool
                ' rather than ending the session. The next step's SqlConnection, built from the
                ' same string, can take it from there.
                nSQLShips.Close()
                strLogReport &= "Database: MAUnits - created - OK" & vbLf
            Catch ex As Exception
                ' Close is repeated here because ExecuteNonQuery can throw after Open has
                ' succeeded. Calling Close on a connection that never opened does nothing.
                nSQLShips.Close()
                ' A table counts as already present only when the message matches this English
                ' text exactly. Any other text is logged as an error, including the same
                ' duplicate-object error worded in another server language.
                If ex.Message <> "There is already an object named 'MAUnits' in the database." Then
                    ' The exception text is not kept. The report names the table but not the
                    ' cause, so a login failure and a syntax error produce the same line.
                    strLogReport &= "Database: MAUnits - NOT created - Error" & vbLf
                End If
            End Try

            ' Each step gets a new SqlConnection, so a failed Open or command in one step leaves
            ' the next step unaffected.
            Dim nSQLShips2 As New SqlConnection(nShipsConnectionString)
            ' MADevices repeats the MAUnits shape under its own MAV_ prefix: a 50-character
            ' ItemStamp key, an IsDeleted bit, a 100-character title and a 200-character
            ' description.
            Dim nstrSQLShips2 As String = "CREATE TABLE MADevices (MAV_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAV_IsDeleted bit NOT NULL DEFAULT 'False', " &
                "MAV_DeviceTitle nvarchar(100) NOT NULL DEFAULT '', MAV_DeviceDescription nvarchar(200) NOT NULL DEFAULT '', PRIMARY KEY(MAV_ItemStamp))"
            Dim nCMD2ShipReport As New SqlCommand(nstrSQLShips2, nSQLShips2)
            Try
                nSQLShips2.Open()
                nCMD2ShipReport.ExecuteNonQuery()
                nSQLShips2.Close()
                strLogReport &= "Database: MADevices - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips2.Close()
                ' The expected text names the table. Renaming MADevices in the CREATE statement
                ' therefore needs the same change in this string, or a rerun against an upgraded
                ' database logs its existing table as an error.
                If ex.Message <> "There is already an object named 'MADevices' in the database." Then
                    strLogReport &= "Database: MADevices - NOT created - Error" & vbLf
                End If
            End Try

            ' This uses the same string as the earlier shared steps. Under default pooling, this
            ' Open usually takes the session the previous Close returned to the pool instead of
            ' logging in again.
            Dim nSQLShips3 As New SqlConnection(nShipsConnectionString)
            ' MAN_AutomationCode allows 10 characters. Under SQL Server's default session
            ' settings, an insert with a longer value fails instead of being cut short.
            Dim nstrSQLShips3 As String = "CREATE TABLE MAAutomationCodes (MAN_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAN_IsDeleted bit NOT NULL DEFAULT 'False', " &
                "MAN_AutomationCode nvarchar(10) NOT NULL DEFAULT '', MAN_AutomationCodeDescription nvarchar(200) NOT NULL DEFAULT '', PRIMARY KEY(MAN_ItemStamp))"
            Dim nCMD3ShipReport As New SqlCommand(nstrSQLShips3, nSQLShips3)
            Try
                nSQLShips3.Open()
                nCMD3ShipReport.ExecuteNonQuery()
                nSQLShips3.Close()
                strLogReport &= "Database: MAAutomationCodes - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips3.Close()
                If ex.Message <> "There is already an object named 'MAAutomationCodes' in the database." Then
                    strLogReport &= "Database: MAAutomationCodes - NOT created - Error" & vbLf
                End If
            End Try

            ' MAY_ComponentTypeTitle has the same 50-character width as MAC_ComponentType in the
            ' vessel MAComponents table, so a title copied across fits without truncation.
            Dim nSQLShips4 As New SqlConnection(nShipsConnectionString)
            ' This table has no IsDeleted column, unlike the other shared tables.
            Dim nstrSQLShips4 As String = "CREATE TABLE MAComponentTypes (MAY_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAY_ComponentTypeTitle nvarchar(50) NOT NULL DEFAULT '', " &
                "MAY_ComponentTypeDescription nvarchar(255) NOT NULL DEFAULT '', MAY_IsReportRequired bit NOT NULL DEFAULT 'False', PRIMARY KEY(MAY_ItemStamp))"
            Dim nCMD4ShipReport As New SqlCommand(nstrSQLShips4, nSQLShips4)
            Try
                nSQLShips4.Open()
                nCMD4ShipReport.ExecuteNonQuery()
                nSQLShips4.Close()
                strLogReport &= "Database: MAComponentTypes - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips4.Close()
                If ex.Message <> "There is already an object named 'MAComponentTypes' in the database." Then
                    strLogReport &= "Database: MAComponentTypes - NOT created - Error" & vbLf
                End If
            End Try

            Dim nSQLShips5 As New SqlConnection(nShipsConnectionString)
            ' The real type is a 4-byte float with about 7 significant digits. A unit price of
            ' 1234567.89 is stored as roughly 1234568.
            Dim nstrSQLShips5 As String = "CREATE TABLE POConsumables (PON_ItemStamp nvarchar(50) NOT NULL DEFAULT '', PON_IsOrderReasonRequired bit NOT NULL DEFAULT 'False', PON_IsOriginalConsumable bit NOT NULL DEFAULT 'False', " &
                "PON_ConsumableNumber nvarchar(50) NOT NULL DEFAULT '', PON_ConsumableTitle nvarchar(255) NOT NULL DEFAULT '', PON_Remarks nvarchar(MAX) NOT NULL DEFAULT '', " &
                "PON_UnitItemStamp nvarchar(50) NOT NULL DEFAULT '', PON_UnitPrice real NOT NULL DEFAULT '0', PON_UnitPriceCurrency nvarchar(10) NOT NULL DEFAULT '', PRIMARY KEY(PON_ItemStamp))"
            ' PON_UnitItemStamp is plain 50-character text with no foreign key, so a consumable
            ' can name a unit stamp that MAUnits does not hold. The server checks nothing across
            ' the two tables, and they can even sit in different databases.
            Dim nCMD5ShipReport As New SqlCommand(nstrSQLShips5, nSQLShips5)
            Try
                nSQLShips5.Open()
                nCMD5ShipReport.ExecuteNonQuery()
                nSQLShips5.Close()
                strLogReport &= "Database: POConsumables - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips5.Close()
                If ex.Message <> "There is already an object named 'POConsumables' in the database." Then
                    strLogReport &= "Database: POConsumables - NOT created - Error" & vbLf
                End If
            End Try

            Dim nSQLShips6 As New SqlConnection(nShipsConnectionString)
            ' POG_GroupNumber allows only 10 characters, while POG_Remarks is nvarchar(MAX). The
            ' ItemStamp key is the only uniqueness rule, so two groups may share the same group
            ' number.
            Dim nstrSQLShips6 As String = "CREATE TABLE POConsumablesGroups (POG_ItemStamp nvarchar(50) NOT NULL DEFAULT '', POG_GroupNumber nvarchar(10) NOT NULL DEFAULT '', " &
                "POG_GroupTitle nvarchar(100) NOT NULL DEFAULT '', POG_Remarks nvarchar(MAX) NOT NULL DEFAULT '', PRIMARY KEY(POG_ItemStamp))"
            Dim nCMD6ShipReport As New SqlCommand(nstrSQLShips6, nSQLShips6)
            Try
                nSQLShips6.Open()
                nCMD6ShipReport.ExecuteNonQuery()
                nSQLShips6.Close()
                strLogReport &= "Database: POConsumablesGroups - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips6.Close()
                If ex.Message <> "There is already an object named 'POConsumablesGroups' in the database." Then
                    strLogReport &= "Database: POConsumablesGroups - NOT created - Error" & vbLf
                End If
            End Try

            Dim nSQLShips7 As New SqlConnection(nShipsConnectionString)
            ' POC_CurrencyDate is NOT NULL with no default, so every insert must supply a date.
            ' Each listed currency has its own real column, each defaulting to 0.
            Dim nstrSQLShips7 As String = "CREATE TABLE POCurrency (POC_ItemStamp nvarchar(50) NOT NULL DEFAULT '', POC_CurrencyDate date NOT NULL, POC_CurrencyDefault nvarchar(10) NOT NULL DEFAULT '', " &
                "POC_USD real NOT NULL DEFAULT '0', POC_PLN real NOT NULL DEFAULT '0', POC_EUR real NOT NULL DEFAULT '0', POC_GBP real NOT NULL DEFAULT '0', " &
                "POC_SEK real NOT NULL DEFAULT '0', POC_DKK real NOT NULL DEFAULT '0', POC_NOK real NOT NULL DEFAULT '0', POC_CHF real NOT NULL DEFAULT '0', PRIMARY KEY(POC_ItemStamp))"
            ' The column order here fixes the column order of POCurrency. That matters to any
            ' INSERT without a column list and to any reader that takes columns by position.
            ' Adding a currency means adding a column, not a row.
            Dim nCMD7ShipReport As New SqlCommand(nstrSQLShips7, nSQLShips7)
            Try
                nSQLShips7.Open()
                nCMD7ShipReport.ExecuteNonQuery()
                nSQLShips7.Close()
                strLogReport &= "Database: POCurrency - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips7.Close()
                If ex.Message <> "There is already an object named 'POCurrency' in the database." Then
                    strLogReport &= "Database: POCurrency - NOT created - Error" & vbLf
                End If
            End Try

            Dim nSQLShips8 As New SqlConnection(nShipsConnectionString)
            ' Every ItemStamp key defaults to ''. Only one row can rely on that default, and a
            ' second insert without a stamp breaks the primary key.
            Dim nstrSQLShips8 As String = "CREATE TABLE MAGeneralDepartments (MAG_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAG_GeneralDepartmentTitle nvarchar(50) NOT NULL DEFAULT '', " &
                "MAG_GeneralDepartmentLeter nvarchar(5) NOT NULL DEFAULT '', MAG_CompanyDepartment nvarchar(50) NOT NULL DEFAULT '', MAG_GeneralDepartmentDescription nvarchar(255) NOT NULL DEFAULT '', PRIMARY KEY(MAG_ItemStamp))"
            ' MAG_GeneralDepartmentLeter holds at most 5 characters and MAG_CompanyDepartment 50.
            ' The 50-character department title has the same width as MAL_GeneralDepartment,
            ' ROH_GeneralDepartment and WOH_GeneralDepartment in the vessel tables.
            Dim nCMD8ShipReport As New SqlCommand(nstrSQLShips8, nSQLShips8)
            Try
                nSQLShips8.Open()
                nCMD8ShipReport.ExecuteNonQuery()
                nSQLShips8.Close()
                strLogReport &= "Database: MAGeneralDepartments - created - OK" & vbLf
            Catch ex As Exception
                nSQLShips8.Close()
                If ex.Message <> "There is already an object named 'MAGeneralDepartments' in the database." Then
                    strLogReport &= "Database: MAGeneralDepartments - NOT created - Error" & vbLf
                End If
            End Try

        End If

        ' The vessel steps run even when the shared block was skipped. With an empty vessel string
        ' every Open throws and every step records -1. The total is then -21, which returns False.
        Dim nConnectionString As String = nVesselConnectionString

        ' Each vessel step keeps a flag. 0 means the table already existed, 1 means it was
        ' created, and -1 means any other failure. The sum of these flags decides the return
        ' value.
        Dim DatabasesMALocationsVESSEL As Integer = 0
        ' No table in this method declares a foreign key. The order of the steps therefore only
        ' sets the order of the log lines, not whether a create succeeds.
        Dim nstrSQLAddTableMALocationsVESSEL As String = "CREATE TABLE MALocations (MAL_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAL_IsDeleted bit NOT NULL DEFAULT 'False', MAL_LocationTitle nvarchar(100) NOT NULL DEFAULT '', " &
            "MAL_GeneralDepartment nvarchar(50) NOT NULL DEFAULT '', MAL_LocationIncharged nvarchar(20) NOT NULL DEFAULT '', MAL_LocationDescription nvarchar(200) NOT NULL DEFAULT '', PRIMARY KEY(MAL_ItemStamp))"
        ' This constructor runs outside every Try in the vessel section. An empty or Nothing
        ' string is accepted here and fails only at Open, where the Catch turns it into -1. A
        ' string with a malformed keyword instead throws from the constructor and ends the
        ' function without a result.
        Dim nSQLVESSELAddTableMALocationsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMALocationsVESSEL As New SqlCommand(nstrSQLAddTableMALocationsVESSEL, nSQLVESSELAddTableMALocationsVESSEL)
        Try
            ' If Open fails, ExecuteNonQuery and the flag assignment are skipped. The flag keeps
            ' its starting 0 until the Catch chooses between leaving it at 0 and setting -1.
            nSQLVESSELAddTableMALocationsVESSEL.Open()
            nCMDVESSELAddTableMALocationsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMALocationsVESSEL.Close()
            ' The flag is set to 1 only after the command returned without throwing.
            DatabasesMALocationsVESSEL = 1
            strLogReport &= "Database: MALocations - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMALocationsVESSEL.Close()
            ' A throw reporting an existing object leaves the flag at 0, so an existing table counts the
            ' same as a step that was never needed.
            If Not funIsSqlError(ex, 2714) Then
                ' An exception that is not a SqlException numbered 2714 sets -1 here. That
                ' includes the InvalidOperationException Open raises for an empty connection
                ' string, because funIsSqlError returns False for every non-SqlException.
                DatabasesMALocationsVESSEL = -1
                strLogReport &= "Database: MALocations - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMAAddressesVESSEL As Integer = 0
        ' The six role columns from MAA_IsVendor to MAA_IsDeliveryAddress are independent bits
        ' that all default to False. One address row can carry several roles at once, and a row
        ' inserted without them carries none.
        Dim nstrSQLAddTableMAAddressesVESSEL As String = "CREATE TABLE MAAddresses (MAA_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAA_IsDeleted bit NOT NULL DEFAULT 'False', MAA_IsVendor bit NOT NULL DEFAULT 'False', " &
            "MAA_IsManufacturer bit NOT NULL DEFAULT 'False', MAA_IsAgent bit NOT NULL DEFAULT 'False', MAA_IsTechnicalManager bit NOT NULL DEFAULT 'False', " &
            "MAA_IsInvoicingAddress bit NOT NULL DEFAULT 'False', MAA_IsDeliveryAddress bit NOT NULL DEFAULT 'False', MAA_VOYAddressNumber nvarchar(10) NOT NULL DEFAULT '', MAA_CRMAddressNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "MAA_VATNumber nvarchar(100) NOT NULL DEFAULT '', MAA_AddressTitle nvarchar(255) NOT NULL DEFAULT '', MAA_AddressCountry nvarchar(50) NOT NULL DEFAULT '', MAA_AddressLine nvarchar(255) NOT NULL DEFAULT '', " &
            "MAA_ContactPerson nvarchar(100) NOT NULL DEFAULT '', MAA_ContactPhone nvarchar(50) NOT NULL DEFAULT '', MAA_ContactMobile nvarchar(50) NOT NULL DEFAULT '', MAA_ContactFax nvarchar(50) NOT NULL DEFAULT '', MAA_ContactEmail nvarchar(100) NOT NULL DEFAULT '', PRIMARY KEY(MAA_ItemStamp))"
        ' MAA_VOYAddressNumber (10 characters) and MAA_CRMAddressNumber (50 characters) are
        ' separate columns, and neither is unique. Only MAA_ItemStamp is enforced as a key, so two
        ' addresses may share either number.
        Dim nSQLVESSELAddTableMAAddressesVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMAAddressesVESSEL As New SqlCommand(nstrSQLAddTableMAAddressesVESSEL, nSQLVESSELAddTableMAAddressesVESSEL)
        Try
            nSQLVESSELAddTableMAAddressesVESSEL.Open()
            nCMDVESSELAddTableMAAddressesVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMAAddressesVESSEL.Close()
            DatabasesMAAddressesVESSEL = 1
            strLogReport &= "Database: MAAddresses - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMAAddressesVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMAAddressesVESSEL = -1
                strLogReport &= "Database: MAAddresses - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMAAdvancedReportsVESSEL As Integer = 0
        ' Column names only have to be unique within a table. The MAD_ prefix used here is reused
        ' by MADrawings without a clash.
        Dim nstrSQLAddTableMAAdvancedReportsVESSEL As String = "CREATE TABLE MAAdvancedReports (MAD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAD_IsDeleted bit NOT NULL DEFAULT 'False', MAD_AdvancedReportTitle nvarchar(200) NOT NULL DEFAULT '', " &
            "MAD_AdvancedReportFile nvarchar(255) NOT NULL DEFAULT '', MAD_AdvancedReportDescription nvarchar(255) NOT NULL DEFAULT '' PRIMARY KEY(MAD_ItemStamp))"
        ' MAD_AdvancedReportDescription is limited to 255 characters, while MADrawings later
        ' allows nvarchar(MAX) for its description even though both tables use the MAD_ prefix.
        Dim nSQLVESSELAddTableMAAdvancedReportsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMAAdvancedReportsVESSEL As New SqlCommand(nstrSQLAddTableMAAdvancedReportsVESSEL, nSQLVESSELAddTableMAAdvancedReportsVESSEL)
        Try
            nSQLVESSELAddTableMAAdvancedReportsVESSEL.Open()
            nCMDVESSELAddTableMAAdvancedReportsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMAAdvancedReportsVESSEL.Close()
            DatabasesMAAdvancedReportsVESSEL = 1
            strLogReport &= "Database: MAAdvancedReports - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMAAdvancedReportsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMAAdvancedReportsVESSEL = -1
                strLogReport &= "Database: MAAdvancedReports - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMAComponentsVESSEL As Integer = 0
        ' MAC_ExpiryDate is NOT NULL with no default. Inserts into MAComponents must always give a
        ' date, even for rows where MAC_IsExpiryDate is False.
        Dim nstrSQLAddTableMAComponentsVESSEL As String = "CREATE TABLE MAComponents (MAC_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAC_IsDeleted bit NOT NULL DEFAULT 'False', MAC_IsLocked bit NOT NULL DEFAULT 'False', " &
            "MAC_IsPart bit NOT NULL DEFAULT 'False', MAC_IsRunHours bit NOT NULL DEFAULT 'False', MAC_IsExpiryDate bit NOT NULL DEFAULT 'False', MAC_IsCriticalEquipment bit NOT NULL DEFAULT 'False', " &
            "MAC_IsUsed bit NOT NULL DEFAULT 'False', MAC_IsReportRequired bit NOT NULL DEFAULT 'False', MAC_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', MAC_ComponentNumberOwner nvarchar(50) NOT NULL DEFAULT '', " &
            "MAC_ComponentTreeNumber nvarchar(50) NOT NULL DEFAULT '', MAC_ComponentTitleUni nvarchar(255) NOT NULL DEFAULT '', MAC_ComponentTitleEng nvarchar(255) NOT NULL DEFAULT '', MAC_DeviceTitle nvarchar(255) NOT NULL DEFAULT '', " &
            "MAC_Remarks nvarchar(MAX) NOT NULL DEFAULT '', MAC_OwnerCodeNumber nvarchar(50) NOT NULL DEFAULT '', " &
            " MAC_CodeNumber nvarchar(50) NOT NULL DEFAULT '', MAC_RunHours int NOT NULL DEFAULT '0', " &
            "MAC_Notes nvarchar(MAX) NOT NULL DEFAULT '', MAC_UnitItemStamp nvarchar(50) NOT NULL DEFAULT '', MAC_LocationItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "MAC_MinInStock int NOT NULL DEFAULT '0', MAC_MaxInStock int NOT NULL DEFAULT '0', MAC_InStock int NOT NULL DEFAULT '0', MAC_ExpiryDate date NOT NULL, " &
            "MAC_CatalogNumber nvarchar(50) NOT NULL DEFAULT '', MAC_CatalogPrice real NOT NULL DEFAULT '0', MAC_CatalogPartDetails nvarchar(255) NOT NULL DEFAULT '', " &
            "MAC_ManufacturerItemStamp nvarchar(50) NOT NULL DEFAULT '', MAC_DrawingItemStamp nvarchar(50) NOT NULL DEFAULT '', MAC_Replaced nvarchar(20) NOT NULL DEFAULT '', MAC_ComponentType nvarchar(50) NOT NULL DEFAULT '', PRIMARY KEY(MAC_ItemStamp))"
        ' MAC_MinInStock, MAC_MaxInStock and MAC_InStock are int with no check constraint. The
        ' table accepts an InStock below the minimum or a minimum above the maximum, so any such
        ' rule must be kept by whatever code writes these rows.
        Dim nSQLVESSELAddTableMAComponentsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMAComponentsVESSEL As New SqlCommand(nstrSQLAddTableMAComponentsVESSEL, nSQLVESSELAddTableMAComponentsVESSEL)
        Try
            nSQLVESSELAddTableMAComponentsVESSEL.Open()
            nCMDVESSELAddTableMAComponentsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMAComponentsVESSEL.Close()
            DatabasesMAComponentsVESSEL = 1
            strLogReport &= "Database: MAComponents - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMAComponentsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMAComponentsVESSEL = -1
                strLogReport &= "Database: MAComponents - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMALogItemsVESSEL As Integer = 0
        ' MAI_DateTime is datetime and keeps the time of day. The date columns in MALogReports and
        ' MALogTransactions keep only the day.
        Dim nstrSQLAddTableMALogItemsVESSEL As String = "CREATE TABLE MALogItems (MAI_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAI_ItemItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "MAI_ItemType nvarchar(30) NOT NULL DEFAULT '', MAI_ItemNumber nvarchar(50) NOT NULL DEFAULT '', MAI_ItemTitle nvarchar(255) NOT NULL DEFAULT '', MAI_DateTime datetime NOT NULL, MAI_Operation nvarchar(20) NOT NULL DEFAULT '', " &
            "MAI_LogUserName nvarchar(100) NOT NULL DEFAULT '', MAI_LogUserPosition nvarchar(30) NOT NULL DEFAULT '', MAI_ValueType nvarchar(100) NOT NULL DEFAULT '', MAI_FromValue nvarchar(MAX) NOT NULL DEFAULT '', MAI_ToValue nvarchar(MAX) NOT NULL DEFAULT '', " &
            "MAI_LogPicture nvarchar(5) NOT NULL DEFAULT '', MAI_DongleNumber nvarchar(100) NOT NULL DEFAULT '', PRIMARY KEY(MAI_ItemStamp))"
        ' MAI_FromValue and MAI_ToValue are nvarchar(MAX), so every logged value is stored as text
        ' whatever its original type, with MAI_ValueType (up to 100 characters) beside it.
        ' MAI_DateTime has no default, so each insert must supply it.
        Dim nSQLVESSELAddTableMALogItemsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMALogItemsVESSEL As New SqlCommand(nstrSQLAddTableMALogItemsVESSEL, nSQLVESSELAddTableMALogItemsVESSEL)
        Try
            nSQLVESSELAddTableMALogItemsVESSEL.Open()
            nCMDVESSELAddTableMALogItemsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMALogItemsVESSEL.Close()
            DatabasesMALogItemsVESSEL = 1
            strLogReport &= "Database: MALogItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMALogItemsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMALogItemsVESSEL = -1
                strLogReport &= "Database: MALogItems - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMALogReportsVESSEL As Integer = 0
        ' MAR_DateTime is a date column despite its name, so any time part is dropped on insert.
        Dim nstrSQLAddTableMALogReportsVESSEL As String = "CREATE TABLE MALogReports (MAR_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAR_IsReportCompleted bit NOT NULL DEFAULT 'False', MAR_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "MAR_ComponentTitle nvarchar(255) NOT NULL DEFAULT '', MAR_JobNumber nvarchar(20) NOT NULL DEFAULT '', MAR_JobTitle nvarchar(255) NOT NULL DEFAULT '', MAR_DateTime date NOT NULL, MAR_LogUserName nvarchar(100) NOT NULL DEFAULT '', " &
            "MAR_LogUserPosition nvarchar(30) NOT NULL DEFAULT '', MAR_IsConfirmRequired bit NOT NULL DEFAULT 'False', " &
            "MAR_LogConfirmName nvarchar(100) NOT NULL DEFAULT '', MAR_LogConfirmPosition nvarchar(30) NOT NULL DEFAULT '', MAR_Details nvarchar(MAX) NOT NULL DEFAULT '', MAR_AdvancedReport nvarchar(255) NOT NULL DEFAULT '', " &
            "MAR_RunHours int NOT NULL DEFAULT '0', MAR_ReportSource nvarchar(20) NOT NULL DEFAULT '', " &
            "MAR_WorkOrderPercent int NOT NULL DEFAULT '0', MAR_APNCode nvarchar(10) NOT NULL DEFAULT '', MAR_APNValue real NOT NULL DEFAULT '0', MAR_APNResult nvarchar(20) NOT NULL DEFAULT '', " &
            "MAR_IsCriticalEquipment bit NOT NULL DEFAULT 'False', MAR_ExternalReportFile nvarchar(255) NOT NULL DEFAULT '', PRIMARY KEY(MAR_ItemStamp))"
        ' MAR_WorkOrderPercent is an int with no range check and accepts negative values or values
        ' above 100. MAR_APNValue is real and MAR_APNResult is 20-character text, and nothing in
        ' the table ties the result to the value.
        Dim nSQLVESSELAddTableMALogReportsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMALogReportsVESSEL As New SqlCommand(nstrSQLAddTableMALogReportsVESSEL, nSQLVESSELAddTableMALogReportsVESSEL)
        Try
            nSQLVESSELAddTableMALogReportsVESSEL.Open()
            nCMDVESSELAddTableMALogReportsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMALogReportsVESSEL.Close()
            DatabasesMALogReportsVESSEL = 1
            strLogReport &= "Database: MALogReports - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMALogReportsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMALogReportsVESSEL = -1
                strLogReport &= "Database: MALogReports - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMALogTransactionsVESSEL As Integer = 0
        ' MAT_Quantity is an int, so fractional quantities cannot be stored in this table.
        Dim nstrSQLAddTableMALogTransactionsVESSEL As String = "CREATE TABLE MALogTransactions (MAT_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAT_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', MAT_ComponentTitle nvarchar(255) NOT NULL DEFAULT '', MAT_CodeNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "MAT_DateTime date NOT NULL, MAT_Operation nvarchar(20) NOT NULL DEFAULT '', " &
            "MAT_Quantity int NOT NULL DEFAULT '0', MAT_Unit nvarchar(100) NOT NULL DEFAULT '', MAT_RequisitionOrder nvarchar(50) NOT NULL DEFAULT '', MAT_Invoice nvarchar(50) NOT NULL DEFAULT '', MAT_Remarks nvarchar(MAX) NOT NULL DEFAULT '', MAT_LogUserName nvarchar(100) NOT NULL DEFAULT '', MAT_LogUserPosition nvarchar(30) NOT NULL DEFAULT '', " &
            "MAT_CurrencyDefault nvarchar(10) NOT NULL DEFAULT '', MAT_CurrencyDelivery nvarchar(10) NOT NULL DEFAULT '', MAT_DeliveryUnitValue real NOT NULL DEFAULT '0', " &
            "MAT_OperationPlace nvarchar(255) NOT NULL DEFAULT '', MAT_DelivererName nvarchar(255) NOT NULL DEFAULT '', " &
            "MAT_IsInventarisation bit NOT NULL DEFAULT 'False' PRIMARY KEY(MAT_ItemStamp))"
        ' MAT_CurrencyDefault and MAT_CurrencyDelivery are separate 10-character codes, so one
        ' transaction row holds two currency codes next to a single real MAT_DeliveryUnitValue. No
        ' conversion rate is stored in this table.
        Dim nSQLVESSELAddTableMALogTransactionsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMALogTransactionsVESSEL As New SqlCommand(nstrSQLAddTableMALogTransactionsVESSEL, nSQLVESSELAddTableMALogTransactionsVESSEL)
        Try
            nSQLVESSELAddTableMALogTransactionsVESSEL.Open()
            nCMDVESSELAddTableMALogTransactionsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMALogTransactionsVESSEL.Close()
            DatabasesMALogTransactionsVESSEL = 1
            strLogReport &= "Database: MALogTransactions - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMALogTransactionsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMALogTransactionsVESSEL = -1
                strLogReport &= "Database: MALogTransactions - NOT created - Error" & vbLf
            End If
        End Try

        'CHECK AND ADD TABLE

        Dim DatabasesMALayoutsVESSEL As Integer = 0
        ' MALayouts and MAJobs both default their run-hours alert to 95 rather than 0. This
        ' default only applies to rows inserted without that column.
        Dim nstrSQLAddTableMALayoutsVESSEL As String = "CREATE TABLE MALayouts (MAY_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAY_IsDeleted bit NOT NULL DEFAULT 'False', MAY_Count int NOT NULL DEFAULT '0', " &
            "MAY_LayoutCodeName nvarchar(100) NOT NULL DEFAULT '', MAY_LayoutTitle nvarchar(255) NOT NULL DEFAULT '', MAY_Description nvarchar(MAX) NOT NULL DEFAULT '', " &
            "MAY_Department nvarchar(255) NOT NULL DEFAULT '', MAY_Incharged nvarchar(30) NOT NULL DEFAULT '', MAY_PeriodType nvarchar(10) NOT NULL DEFAULT '', " &
            "MAY_Period int NOT NULL DEFAULT '0', MAY_RunHoursAlert int NOT NULL DEFAULT '95', MAY_AdvancedReportItemStamp nvarchar(50) NOT NULL DEFAULT '', MAY_APNCode nvarchar(10) NOT NULL DEFAULT '', PRIMARY KEY(MAY_ItemStamp))"
        ' MAComponentTypes, created through the shared connection, uses the same MAY_ prefix and
        ' also has a MAY_ItemStamp key. A query that reads both tables together must qualify these
        ' column names with the table name.
        Dim nSQLVESSELAddTableMALayoutsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMALayoutsVESSEL As New SqlCommand(nstrSQLAddTableMALayoutsVESSEL, nSQLVESSELAddTableMALayoutsVESSEL)
        Try
            nSQLVESSELAddTableMALayoutsVESSEL.Open()
            nCMDVESSELAddTableMALayoutsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMALayoutsVESSEL.Close()
            DatabasesMALayoutsVESSEL = 1
            strLogReport &= "Database: MALayouts - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMALayoutsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMALayoutsVESSEL = -1
                strLogReport &= "Database: MALayouts - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesMAJobsVESSEL As Integer = 0
        ' The APN range defaults are written as unquoted 0 here and as quoted '0' elsewhere. SQL
        ' Server converts both to the same real value.
        Dim nstrSQLAddTableMAJobsVESSEL As String = "CREATE TABLE MAJobs (MAJ_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAJ_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "MAJ_IsReported bit NOT NULL DEFAULT 'False', MAJ_IsCriticalEquipment bit NOT NULL DEFAULT 'False', MAJ_IsConfirmRequired bit NOT NULL DEFAULT 'False', " &
            "MAJ_Count int NOT NULL DEFAULT '0', MAJ_JobNumber nvarchar(20) NOT NULL DEFAULT '', MAJ_JobTitle nvarchar(255) NOT NULL DEFAULT '', MAJ_JobType nvarchar(50) NOT NULL DEFAULT '', MAJ_SurveyNumber nvarchar(20) NOT NULL DEFAULT '', " &
            "MAJ_ComponentItemStamp nvarchar(50) NOT NULL DEFAULT '', MAJ_LayoutItemStamp nvarchar(50) NOT NULL DEFAULT '', MAJ_Department nvarchar(50) NOT NULL DEFAULT '', " &
            "MAJ_Incharged nvarchar(30) NOT NULL DEFAULT '', MAJ_ConfirmPosition nvarchar(30) NOT NULL DEFAULT '', MAJ_Description nvarchar(MAX) NOT NULL DEFAULT '', " &
            "MAJ_PeriodType nvarchar(10) NOT NULL DEFAULT '', MAJ_Period int NOT NULL DEFAULT '0', MAJ_DueDate date NOT NULL, MAJ_DueRunHours int NOT NULL DEFAULT '0', " &
            "MAJ_AdvanceDiffer int NOT NULL DEFAULT '0', MAJ_RunHoursAlert int NOT NULL DEFAULT '95', MAJ_AdvancedReportItemStamp nvarchar(50) NOT NULL DEFAULT '', MAJ_MultireportMasterJob nvarchar(10) NOT NULL DEFAULT '', " &
            "MAJ_APNCode nvarchar(10) NOT NULL DEFAULT '', MAJ_APNUnit nvarchar(10) NOT NULL DEFAULT '', MAJ_APNRangeL real NOT NULL DEFAULT 0, MAJ_APNRangeH real NOT NULL DEFAULT 0, " &
            "MAJ_APNLocation nvarchar(80) NOT NULL DEFAULT '', MAJ_APNNumber nvarchar(80) NOT NULL DEFAULT '', MAJ_APNFunction nvarchar(80) NOT NULL DEFAULT '', MAJ_DeviceTitle nvarchar(255) NOT NULL DEFAULT '', PRIMARY KEY(MAJ_ItemStamp))"
        ' MAJ_DueDate is NOT NULL with no default, so every job insert must give a due date.
        ' MAJ_DueRunHours defaults to 0 and does not stand in for it.
        Dim nSQLVESSELAddTableMAJobsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMAJobsVESSEL As New SqlCommand(nstrSQLAddTableMAJobsVESSEL, nSQLVESSELAddTableMAJobsVESSEL)
        Try
            nSQLVESSELAddTableMAJobsVESSEL.Open()
            nCMDVESSELAddTableMAJobsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableMAJobsVESSEL.Close()
            DatabasesMAJobsVESSEL = 1
            strLogReport &= "Database: MAJobs - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMAJobsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMAJobsVESSEL = -1
                strLogReport &= "Database: MAJobs - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesROHeadersVESSEL As Integer = 0
        ' All five ROH_Date columns are NOT NULL with no default, so every header insert must give
        ' all five dates.
        Dim nstrSQLAddTableROHeadersVESSEL As String = "CREATE TABLE ROHeaders (ROH_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "ROH_IsUrgent bit NOT NULL DEFAULT 'False', ROH_IsReaded bit NOT NULL DEFAULT 'False', ROH_IsReadedTechnicalManager bit NOT NULL DEFAULT 'False', ROH_Count int NOT NULL DEFAULT '0', " &
            "ROH_Language nvarchar(20) NOT NULL DEFAULT '', ROH_RequisitionOrderNumber nvarchar(50) NOT NULL DEFAULT '', ROH_RequisitionOrderTitle nvarchar(255) NOT NULL DEFAULT '', ROH_GeneralDepartment nvarchar(50) NOT NULL DEFAULT '', ROH_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', ROH_MachineryDescription nvarchar(MAX) NOT NULL DEFAULT '', " &
            "ROH_CreatedBySingature nvarchar(100) NOT NULL DEFAULT '', ROH_OrderedBySingature nvarchar(100) NOT NULL DEFAULT '', ROH_ReadedByTechnicalManagerSingature nvarchar(100) NOT NULL DEFAULT '', " &
            "ROH_DateIssue date NOT NULL, ROH_DateOrder date NOT NULL, ROH_DateDelivery date NOT NULL, ROH_DateSending date NOT NULL, ROH_DateReceiving date NOT NULL, " &
            "ROH_VendorItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_DeliveryPlaceItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_DeliveryConditions nvarchar(255) NOT NULL DEFAULT '', " &
            "ROH_AgentItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_TechnicalManagerItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "ROH_InvoicingAddressItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_TechnicalDescriptionComponentItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "ROH_ManufacturerComponentItemStamp nvarchar(50) NOT NULL DEFAULT '', ROH_Remarks nvarchar(MAX) NOT NULL DEFAULT '', ROH_OrderStatus nvarchar(20) NOT NULL DEFAULT '', " &
            "ROH_SendingStatus nvarchar(20) NOT NULL DEFAULT '', ROH_ReceivingStatus nvarchar(20) NOT NULL DEFAULT '', PRIMARY KEY(ROH_ItemStamp))"
        ' ROH_OrderStatus, ROH_SendingStatus and ROH_ReceivingStatus are free text of up to 20
        ' characters. No check constraint limits them to a fixed set of values.
        Dim nSQLVESSELAddTableROHeadersVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableROHeadersVESSEL As New SqlCommand(nstrSQLAddTableROHeadersVESSEL, nSQLVESSELAddTableROHeadersVESSEL)
        Try
            nSQLVESSELAddTableROHeadersVESSEL.Open()
            nCMDVESSELAddTableROHeadersVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableROHeadersVESSEL.Close()
            DatabasesROHeadersVESSEL = 1
            strLogReport &= "Database: ROHeaders - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableROHeadersVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesROHeadersVESSEL = -1
                strLogReport &= "Database: ROHeaders - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesROItemsVESSEL As Integer = 0
        ' ROI_SplitFrom and ROI_SplitTo are limited to 1000 characters. Any list kept in them must
        ' fit that length.
        Dim nstrSQLAddTableROItemsVESSEL As String = "CREATE TABLE ROItems (ROI_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ROI_IsDeleted bit NOT NULL DEFAULT 'False', ROI_IsSplited bit NOT NULL DEFAULT 'False', ROI_IsCanceled bit NOT NULL DEFAULT 'False', " &
            "ROI_RequisitionOrderNumber nvarchar(50) NOT NULL DEFAULT '', ROI_Count int NOT NULL DEFAULT '0', ROI_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "ROI_ComponentTitle nvarchar(255) NOT NULL DEFAULT '', ROI_CodeNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "ROI_CatalogNumber nvarchar(50) NOT NULL DEFAULT '', ROI_OwnerNumber nvarchar(50) NOT NULL DEFAULT '', ROI_UnitTitle nvarchar(100) NOT NULL DEFAULT '', ROI_QuantityOrdered int NOT NULL DEFAULT '0', " &
            "ROI_QuantityExpected int NOT NULL DEFAULT '0', ROI_UnitPrice real NOT NULL DEFAULT '0', ROI_OrderItemValue real NOT NULL DEFAULT '0', ROI_Remarks nvarchar(MAX) NOT NULL DEFAULT '', ROI_OrderingReason nvarchar(MAX) NOT NULL DEFAULT '', " &
            "ROI_SplitFrom nvarchar(1000) NOT NULL DEFAULT '', ROI_SplitTo nvarchar(1000) NOT NULL DEFAULT '', PRIMARY KEY(ROI_ItemStamp))"
        ' ROI_OrderItemValue is stored, not computed, and nothing in the table derives it from
        ' ROI_QuantityOrdered and ROI_UnitPrice. A row with 4 ordered at 2.5 holds 10 only if the
        ' writer stores 10. Both money columns are real, with the same precision limit as
        ' PON_UnitPrice.
        Dim nSQLVESSELAddTableROItemsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableROItemsVESSEL As New SqlCommand(nstrSQLAddTableROItemsVESSEL, nSQLVESSELAddTableROItemsVESSEL)
        Try
            nSQLVESSELAddTableROItemsVESSEL.Open()
            nCMDVESSELAddTableROItemsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableROItemsVESSEL.Close()
            DatabasesROItemsVESSEL = 1
            strLogReport &= "Database: ROItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableROItemsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesROItemsVESSEL = -1
                strLogReport &= "Database: ROItems - NOT created - Error" & vbLf
            End If
        End Try

        ' Once WOWorkOrderGroups exists its result counts toward the total like any other vessel
        ' table, even when it holds no rows.
        Dim DatabasesWOWorkOrderGroupsVESSEL As Integer = 0
        ' WOG_GroupTitle and WOH_WorkOrderGroupTitle in WOHeaders are both nvarchar(200), so a
        ' group title copied into a header fits without truncation. The header keeps the title
        ' text, not WOG_ItemStamp.
        Dim nstrSQLAddTableWOWorkOrderGroupsVESSEL As String = "CREATE TABLE WOWorkOrderGroups (WOG_ItemStamp nvarchar(50) NOT NULL DEFAULT '', WOG_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "WOG_GroupTitle nvarchar(200) NOT NULL DEFAULT '', WOG_Remarks nvarchar(MAX) NOT NULL DEFAULT '', PRIMARY KEY(WOG_ItemStamp))"
        Dim nSQLVESSELAddTableWOWorkOrderGroupsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableWOWorkOrderGroupsVESSEL As New SqlCommand(nstrSQLAddTableWOWorkOrderGroupsVESSEL, nSQLVESSELAddTableWOWorkOrderGroupsVESSEL)
        Try
            nSQLVESSELAddTableWOWorkOrderGroupsVESSEL.Open()
            nCMDVESSELAddTableWOWorkOrderGroupsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableWOWorkOrderGroupsVESSEL.Close()
            DatabasesWOWorkOrderGroupsVESSEL = 1
            strLogReport &= "Database: WOWorkOrderGroups - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableWOWorkOrderGroupsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesWOWorkOrderGroupsVESSEL = -1
                strLogReport &= "Database: WOWorkOrderGroups - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesWOHeadersVESSEL As Integer = 0
        ' WOH_DateIssue, WOH_DateDueBegin and WOH_DateDueEnd are NOT NULL with no default, so a
        ' work order header cannot be inserted without all three.
        Dim nstrSQLAddTableWOHeadersVESSEL As String = "CREATE TABLE WOHeaders (WOH_ItemStamp nvarchar(50) NOT NULL DEFAULT '', WOH_IsDeleted bit NOT NULL DEFAULT 'False', WOH_IsUrgent bit NOT NULL DEFAULT 'False', " &
            "WOH_IsReaded bit NOT NULL DEFAULT 'False', WOH_IsReadedTechnicalManager bit NOT NULL DEFAULT 'False', WOH_IsTechnicalDataEnclosed bit NOT NULL DEFAULT 'False', WOH_Count int NOT NULL DEFAULT '0', WOH_Language nvarchar(20) NOT NULL DEFAULT '', " &
            "WOH_WorkOrderNumber nvarchar(50) NOT NULL DEFAULT '', WOH_WorkOrderTitle nvarchar(255) NOT NULL DEFAULT '', WOH_WorkOrderJobSource nvarchar(1000) NOT NULL DEFAULT '', WOH_WorkType nvarchar(50) NOT NULL DEFAULT '', WOH_WorkOrderGroupTitle nvarchar(200) NOT NULL DEFAULT '', " &
            "WOH_CompanyDepartment nvarchar(50) NOT NULL DEFAULT '', WOH_GeneralDepartment nvarchar(50) NOT NULL DEFAULT '', WOH_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "WOH_ContractorType nvarchar(20) NOT NULL DEFAULT '', " &
            "WOH_CreatedBySingature nvarchar(100) NOT NULL DEFAULT '', WOH_ReadedByTechnicalManagerSingature nvarchar(100) NOT NULL DEFAULT '', WOH_DateIssue date NOT NULL, WOH_DateDueBegin date NOT NULL, " &
            "WOH_DateDueEnd date NOT NULL, WOH_ReschedulingBegin int NOT NULL DEFAULT '0', WOH_ReschedulingEnd int NOT NULL DEFAULT '0', WOH_ReschedulingReason nvarchar(255) NOT NULL DEFAULT '', WOH_StatusNewEdit nvarchar(10) NOT NULL DEFAULT '', " &
            "WOH_StatusGeneral nvarchar(20) NOT NULL DEFAULT '', WOH_StatusCompletion nvarchar(20) NOT NULL DEFAULT '', " &
            "WOH_WorkDescription nvarchar(MAX) NOT NULL DEFAULT '', WOH_Remarks nvarchar(MAX) NOT NULL DEFAULT '', WOH_Notes nvarchar(MAX) NOT NULL DEFAULT '', " &
            "WOH_Incharged nvarchar(20) NOT NULL DEFAULT '', WOH_ContractorItemStamp nvarchar(50) NOT NULL DEFAULT '', WOH_TechnicalManagerItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
            "WOH_ManufacturerItemStamp nvarchar(50) NOT NULL DEFAULT '', WOH_PercentCompleted int NOT NULL DEFAULT '0', " &
            "WOH_Drawings nvarchar(1000) NOT NULL DEFAULT '', WOH_TechnicalDescriptionComponentItemStamp nvarchar(50) NOT NULL DEFAULT '', PRIMARY KEY(WOH_ItemStamp))"
        ' WOH_WorkOrderJobSource and WOH_Drawings allow 1000 characters. WOH_ReschedulingBegin and
        ' WOH_ReschedulingEnd are int defaulting to 0. The three status columns (StatusNewEdit at
        ' 10 characters, StatusGeneral and StatusCompletion at 20) are unchecked text.
        Dim nSQLVESSELAddTableWOHeadersVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableWOHeadersVESSEL As New SqlCommand(nstrSQLAddTableWOHeadersVESSEL, nSQLVESSELAddTableWOHeadersVESSEL)
        Try
            nSQLVESSELAddTableWOHeadersVESSEL.Open()
            nCMDVESSELAddTableWOHeadersVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableWOHeadersVESSEL.Close()
            DatabasesWOHeadersVESSEL = 1
            strLogReport &= "Database: WOHeaders - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableWOHeadersVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesWOHeadersVESSEL = -1
                strLogReport &= "Database: WOHeaders - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesWOItemsVESSEL As Integer = 0
        ' WOItems links to its header through WOI_WorkOrderNumber. No key enforces that link, so
        ' deleting a header leaves its items in place.
        Dim nstrSQLAddTableWOItemsVESSEL As String = "CREATE TABLE WOItems (WOI_ItemStamp nvarchar(50) NOT NULL DEFAULT '', WOI_IsDeleted bit NOT NULL DEFAULT 'False', WOI_WorkOrderNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "WOI_SparePartsEnclosed nvarchar(MAX) NOT NULL DEFAULT '', WOI_PurchaseOrdersEnclosed nvarchar(MAX) NOT NULL DEFAULT '', WOI_BreakDownDescription nvarchar(MAX) NOT NULL DEFAULT '', WOI_LocationItemStamp nvarchar(50) NOT NULL DEFAULT '', PRIMARY KEY(WOI_ItemStamp))"
        ' WOI_LocationItemStamp is 50 characters, the same width as MAL_ItemStamp in MALocations,
        ' but no foreign key ties the two. A stamp with no matching location row is stored without
        ' complaint.
        Dim nSQLVESSELAddTableWOItemsVESSEL As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableWOItemsVESSEL As New SqlCommand(nstrSQLAddTableWOItemsVESSEL, nSQLVESSELAddTableWOItemsVESSEL)
        Try
            nSQLVESSELAddTableWOItemsVESSEL.Open()
            nCMDVESSELAddTableWOItemsVESSEL.ExecuteNonQuery()
            nSQLVESSELAddTableWOItemsVESSEL.Close()
            DatabasesWOItemsVESSEL = 1
            strLogReport &= "Database: WOItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableWOItemsVESSEL.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesWOItemsVESSEL = -1
                strLogReport &= "Database: WOItems - NOT created - Error" & vbLf
            End If
        End Try

        ' The name has no VESSEL suffix, but this table is created through the vessel connection
        ' and is counted in the total.
        Dim DatabasesMADrawings As Integer = 0
        ' MAD_DrawingDescription is nvarchar(MAX) and MAD_DrawingFileName allows 255 characters.
        ' MAC_DrawingItemStamp in MAComponents has the same 50-character width as this table's
        ' key.
        Dim nstrSQLAddTableMADrawings As String = "CREATE TABLE MADrawings (MAD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', MAD_IsDeleted bit NOT NULL DEFAULT 'False', MAD_DrawingTitle nvarchar(200) NOT NULL DEFAULT '', " &
            "MAD_DrawingDescription nvarchar(MAX) NOT NULL DEFAULT '', MAD_DrawingFileName nvarchar(255) NOT NULL DEFAULT '', PRIMARY KEY(MAD_ItemStamp))"
        Dim nSQLVESSELAddTableMADrawings As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableMADrawings As New SqlCommand(nstrSQLAddTableMADrawings, nSQLVESSELAddTableMADrawings)
        Try
            nSQLVESSELAddTableMADrawings.Open()
            nCMDVESSELAddTableMADrawings.ExecuteNonQuery()
            nSQLVESSELAddTableMADrawings.Close()
            DatabasesMADrawings = 1
            strLogReport &= "Database: MADrawings - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableMADrawings.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesMADrawings = -1
                strLogReport &= "Database: MADrawings - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesEREngines As Integer = 0
        ' The ERE_Number columns have no NOT NULL. They default to 0 when omitted, but an explicit
        ' NULL is accepted.
        Dim nstrSQLAddTableEREngines As String = "CREATE TABLE EREngines (ERE_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ERE_IsFlyWheelBearing bit NOT NULL DEFAULT 'False', ERE_EngineName nvarchar(50) NOT NULL DEFAULT '', " &
            "ERE_EngineType nvarchar(50) NOT NULL DEFAULT '', ERE_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', ERE_EngineCylinderCountType nvarchar(50) NOT NULL DEFAULT '',ERE_NumberBlocks int DEFAULT '0', ERE_NumberCylinderCovers int DEFAULT '0', ERE_NumberCylinderLiners int DEFAULT '0', " &
            "ERE_NumberInjectionValves int DEFAULT '0', ERE_NumberInjectionValvesPerCyl int DEFAULT '0', ERE_NumberPistonCranks int DEFAULT '0', ERE_NumberCrossHeadBearings int DEFAULT '0', " &
            "ERE_NumberCrankPinBearings int DEFAULT '0', ERE_NumberMainBearings int DEFAULT '0', ERE_NumberFuelPumps int DEFAULT '0', ERE_NumberTurbochargers int DEFAULT '0', " &
            "ERE_NumberAirCoolers int DEFAULT '0', ERE_NumberExhaustValves int DEFAULT '0', " &
            "PRIMARY KEY(ERE_ItemStamp))"
        ' There are thirteen ERE_Number count columns, from ERE_NumberBlocks to
        ' ERE_NumberExhaustValves, and each is a nullable int. A reader that converts them
        ' straight to Integer must allow DBNull for any row that stored NULL.
        Dim nSQLVESSELAddTableEREngines As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableEREngines As New SqlCommand(nstrSQLAddTableEREngines, nSQLVESSELAddTableEREngines)
        Try
            nSQLVESSELAddTableEREngines.Open()
            nCMDVESSELAddTableEREngines.ExecuteNonQuery()
            nSQLVESSELAddTableEREngines.Close()
            DatabasesEREngines = 1
            strLogReport &= "Database: EREngines - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableEREngines.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesEREngines = -1
                strLogReport &= "Database: EREngines - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesERItems As Integer = 0
        ' ERI_EngineBlockNumber and ERI_ArrowDirection default to 1, not 0. Like the EREngines
        ' counts, they allow NULL.
        Dim nstrSQLAddTableERItems As String = "CREATE TABLE ERItems (ERI_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ERI_IsCommon bit NOT NULL DEFAULT 'False', ERI_ComponentNumber nvarchar(50) NOT NULL DEFAULT '', " &
            "ERI_JobNumber nvarchar(50) NOT NULL DEFAULT '', ERI_ItemCode nvarchar(50) NOT NULL DEFAULT '', ERI_EngineName nvarchar(50) NOT NULL DEFAULT '', ERI_EngineBlockNumber int DEFAULT '1', ERI_ArrowDirection int DEFAULT '1', ERI_X int DEFAULT '0', ERI_Y int DEFAULT '0', " &
            "PRIMARY KEY(ERI_ItemStamp))"
        ' ERI_X and ERI_Y are nullable ints defaulting to 0. Only ERI_ItemStamp is unique, so two
        ' rows may share the same coordinates, engine name and block number.
        Dim nSQLVESSELAddTableERItems As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableERItems As New SqlCommand(nstrSQLAddTableERItems, nSQLVESSELAddTableERItems)
        Try
            nSQLVESSELAddTableERItems.Open()
            nCMDVESSELAddTableERItems.ExecuteNonQuery()
            nSQLVESSELAddTableERItems.Close()
            DatabasesERItems = 1
            strLogReport &= "Database: ERItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableERItems.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesERItems = -1
                strLogReport &= "Database: ERItems - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesERReportItems As Integer = 0
        ' The first fragment ends right after a column definition with no trailing comma. Every
        ' fragment appended later must start with ", ".
        Dim nstrSQLAddTableERReportItems As String = "CREATE TABLE ERReportItems (ERR_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ERR_IsDeleted bit NOT NULL DEFAULT 'False', ERR_IsCompleted bit NOT NULL DEFAULT 'False', ERR_DRNumber nvarchar(20) NOT NULL DEFAULT '', " &
            "ERR_OwnerVoyageNumber nvarchar(20) NOT NULL DEFAULT '', ERR_ChartererVoyageNumber nvarchar(20) NOT NULL DEFAULT '', ERR_HireStatus nvarchar(20) NOT NULL DEFAULT '', ERR_DRDate date NOT NULL, ERR_DRTypes nvarchar(50) NOT NULL DEFAULT '', " &
            "ERR_TotalHoursSea real NOT NULL DEFAULT '0', ERR_TotalHoursSeaME real NOT NULL DEFAULT '0', " &
            "ERR_TotalHoursManouvering real NOT NULL DEFAULT '0', ERR_TotalHoursManouveringME real NOT NULL DEFAULT '0', " &
            "ERR_TotalHoursAnchor real NOT NULL DEFAULT '0', ERR_TotalHoursAnchorME real NOT NULL DEFAULT '0', " &
            "ERR_TotalHoursPort real NOT NULL DEFAULT '0', ERR_TotalHoursPortME real NOT NULL DEFAULT '0', ERR_TotalDistanceSea real NOT NULL DEFAULT '0', ERR_TotalDistanceManouvering real NOT NULL DEFAULT '0', ERR_TotalDistanceAnchor real NOT NULL DEFAULT '0', " &
            "ERR_TotalDistancePort real NOT NULL DEFAULT '0', ERR_CPPTechnicalDistance real NOT NULL DEFAULT '0', ERR_CPPRevolutions real NOT NULL DEFAULT '0', " &
            "ERR_CPPFuelIndex real NOT NULL DEFAULT '0', ERR_CPPSlip real NOT NULL DEFAULT '0', ERR_CPPRunHoursSea real NOT NULL DEFAULT '0', " &
            "ERR_ME1RunHours real NOT NULL DEFAULT '0', ERR_ME1Revolutions real NOT NULL DEFAULT '0', " &
            "ERR_ME1FuelIndex real NOT NULL DEFAULT '0', ERR_ME1Slip real NOT NULL DEFAULT '0', ERR_ME2RunHours real NOT NULL DEFAULT '0', ERR_ME2Revolutions real NOT NULL DEFAULT '0', " &
            "ERR_ME2FuelIndex real NOT NULL DEFAULT '0', ERR_ME2Slip real NOT NULL DEFAULT '0', ERR_ME3RunHours real NOT NULL DEFAULT '0', ERR_ME3Revolutions real NOT NULL DEFAULT '0', " &
            "ERR_ME3FuelIndex real NOT NULL DEFAULT '0', ERR_ME3Slip real NOT NULL DEFAULT '0', ERR_ME4RunHours real NOT NULL DEFAULT '0', ERR_ME4Revolutions real NOT NULL DEFAULT '0', ERR_ME4FuelIndex real NOT NULL DEFAULT '0', ERR_ME4Slip real NOT NULL DEFAULT '0', " &
            "ERR_SGRunHours real NOT NULL DEFAULT '0', ERR_SGPowerConsumed real NOT NULL DEFAULT '0', " &
            "ERR_AE1RunHours real NOT NULL DEFAULT '0', ERR_AE1PowerConsumed real NOT NULL DEFAULT '0', ERR_AE2RunHours real NOT NULL DEFAULT '0', ERR_AE2PowerConsumed real NOT NULL DEFAULT '0', " &
            "ERR_AE3RunHours real NOT NULL DEFAULT '0', ERR_AE3PowerConsumed real NOT NULL DEFAULT '0', ERR_AE4RunHours real NOT NULL DEFAULT '0', ERR_AE4PowerConsumed real NOT NULL DEFAULT '0', " &
            "ERR_WeatherWind nvarchar(5) NOT NULL DEFAULT '-', ERR_WeatherWindForce int NOT NULL DEFAULT '0', ERR_WeatherHullDirection nvarchar(5) NOT NULL DEFAULT '-', ERR_WeatherSeaState int NOT NULL DEFAULT '0', ERR_WeatherFactor real NOT NULL DEFAULT '0'"

        ' This is the second part of the same CREATE TABLE statement. Nothing is sent to the
        ' server until the whole string is built below.
        nstrSQLAddTableERReportItems = nstrSQLAddTableERReportItems &
            ", ERR_HSFO180 real NOT NULL DEFAULT '0', ERR_HSFO380 real NOT NULL DEFAULT '0', ERR_LSFO180 real NOT NULL DEFAULT '0', ERR_LSFO380 real NOT NULL DEFAULT '0', " &
            "ERR_MDO real NOT NULL DEFAULT '0', ERR_MDOCB real NOT NULL DEFAULT '0', ERR_MGO real NOT NULL DEFAULT '0', ERR_LS080 real NOT NULL DEFAULT '0', " &
            "ERR_OLENGCYL real NOT NULL DEFAULT '0', ERR_OLENGCYLLSFO real NOT NULL DEFAULT '0', ERR_OLENGSYS real NOT NULL DEFAULT '0', ERR_OLENGSYSAUX real NOT NULL DEFAULT '0', ERR_OLOTHERS real NOT NULL DEFAULT '0', " &
            "ERR_OLGEARML100 real NOT NULL DEFAULT '0', ERR_OLGEARML150 real NOT NULL DEFAULT '0', ERR_OLGEARML220 real NOT NULL DEFAULT '0', ERR_OLGEARML320 real NOT NULL DEFAULT '0', ERR_OLGEARML460 real NOT NULL DEFAULT '0', ERR_OLGEARSC220 real NOT NULL DEFAULT '0', ERR_OLGEARSC320 real NOT NULL DEFAULT '0', ERR_OLSTTUBBIO220 real NOT NULL DEFAULT '0', " &
            "ERR_OLTURBML1 real NOT NULL DEFAULT '0', ERR_OLTURBML2 real NOT NULL DEFAULT '0', ERR_OLTURBSC1 real NOT NULL DEFAULT '0', " &
            "ERR_OLHYDRML015 real NOT NULL DEFAULT '0', ERR_OLHYDRML032 real NOT NULL DEFAULT '0', ERR_OLHYDRML046 real NOT NULL DEFAULT '0', " &
            "ERR_OLHYDRML068 real NOT NULL DEFAULT '0', ERR_OLHYDRML100 real NOT NULL DEFAULT '0', ERR_OLCOMPML1 real NOT NULL DEFAULT '0', ERR_OLCOMPML2 real NOT NULL DEFAULT '0', " &
            "ERR_OLCOMPSC1 real NOT NULL DEFAULT '0', ERR_OLCOMPSC2 real NOT NULL DEFAULT '0', ERR_OLREFRML1 real NOT NULL DEFAULT '0', ERR_OLREFRML2 real NOT NULL DEFAULT '0', " &
            "ERR_OLREFRSC1 real NOT NULL DEFAULT '0', ERR_OLREFRSC2 real NOT NULL DEFAULT '0', " &
            "ERR_OLTHERMA real NOT NULL DEFAULT '0', ERR_OLGREASE1 real NOT NULL DEFAULT '0', ERR_OLGREASE2 real NOT NULL DEFAULT '0', ERR_OLGREASE3 real NOT NULL DEFAULT '0'"

        ' The closing parenthesis here ends both the PRIMARY KEY list and the CREATE TABLE. Any
        ' fragment added before it must keep that order.
        nstrSQLAddTableERReportItems = nstrSQLAddTableERReportItems & ", PRIMARY KEY(ERR_ItemStamp))"

        ' The command receives the text built from three pieces above: the main column list, the
        ' fuel and oil columns, and the key clause. A piece that breaks the syntax shows up only
        ' at ExecuteNonQuery, where the server's error number is not 2714, so the step records -1.
        Dim nSQLVESSELAddTableERReportItems As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableERReportItems As New SqlCommand(nstrSQLAddTableERReportItems, nSQLVESSELAddTableERReportItems)
        Try
            nSQLVESSELAddTableERReportItems.Open()
            nCMDVESSELAddTableERReportItems.ExecuteNonQuery()
            nSQLVESSELAddTableERReportItems.Close()
            DatabasesERReportItems = 1
            strLogReport &= "Database: ERReportItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableERReportItems.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesERReportItems = -1
                strLogReport &= "Database: ERReportItems - NOT created - Error" & vbLf
            End If
        End Try

        Dim DatabasesERDetailItems As Integer = 0
        ' ERD_DRItemDate is NOT NULL with no default, so every detail row must carry a date.
        Dim nstrSQLAddTableERDetailItems As String = "CREATE TABLE ERDetailItems (ERD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', ERD_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "ERD_DRNumber nvarchar(20) NOT NULL DEFAULT '', ERD_DRItemCount int NOT NULL DEFAULT '0', ERD_DRItemNumber nvarchar(20) NOT NULL DEFAULT '', ERD_HireStatus nvarchar(20) NOT NULL DEFAULT '', ERD_DRItemDate date NOT NULL, ERD_DRItemType nvarchar(20) NOT NULL DEFAULT '', " &
            "ERD_TotalDuration real NOT NULL DEFAULT '0', ERD_TotalRunHoursME real NOT NULL DEFAULT '0', ERD_TotalRunHoursAE real NOT NULL DEFAULT '0', ERD_TotalDistance real NOT NULL DEFAULT '0', ERD_WeatherWind nvarchar(5) NOT NULL DEFAULT '-', ERD_WeatherWindForce int NOT NULL DEFAULT '0', ERD_WeatherHullDirection nvarchar(5) NOT NULL DEFAULT '-', ERD_WeatherSeaState int NOT NULL DEFAULT '0', ERD_WeatherFactor real NOT NULL DEFAULT '0', " &
            "ERD_DraftFWD real NOT NULL DEFAULT '0', ERD_DraftAFT real NOT NULL DEFAULT '0', " &
            "ERD_CPPTechnicalDistance real NOT NULL DEFAULT '0', ERD_CPPRevolutions real NOT NULL DEFAULT '0', ERD_CPPFuelIndex real NOT NULL DEFAULT '0', ERD_CPPSlip real NOT NULL DEFAULT '0', " &
            "ERD_ME1RunHours real NOT NULL DEFAULT '0', ERD_ME1Revolutions real NOT NULL DEFAULT '0', ERD_ME1FuelIndex real NOT NULL DEFAULT '0', ERD_ME1Slip real NOT NULL DEFAULT '0', " &
            "ERD_ME2RunHours real NOT NULL DEFAULT '0', ERD_ME2Revolutions real NOT NULL DEFAULT '0', ERD_ME2FuelIndex real NOT NULL DEFAULT '0', ERD_ME2Slip real NOT NULL DEFAULT '0', " &
            "ERD_ME3RunHours real NOT NULL DEFAULT '0', ERD_ME3Revolutions real NOT NULL DEFAULT '0', ERD_ME3FuelIndex real NOT NULL DEFAULT '0', ERD_ME3Slip real NOT NULL DEFAULT '0', " &
            "ERD_ME4RunHours real NOT NULL DEFAULT '0', ERD_ME4Revolutions real NOT NULL DEFAULT '0', ERD_ME4FuelIndex real NOT NULL DEFAULT '0', ERD_ME4Slip real NOT NULL DEFAULT '0', " &
            "ERD_SGRunHours real NOT NULL DEFAULT '0', ERD_SGPowerConsumed real NOT NULL DEFAULT '0', " &
            "ERD_AE1RunHours real NOT NULL DEFAULT '0', ERD_AE1PowerConsumed real NOT NULL DEFAULT '0', ERD_AE2RunHours real NOT NULL DEFAULT '0', ERD_AE2PowerConsumed real NOT NULL DEFAULT '0', " &
            "ERD_AE3RunHours real NOT NULL DEFAULT '0', ERD_AE3PowerConsumed real NOT NULL DEFAULT '0', ERD_AE4RunHours real NOT NULL DEFAULT '0', ERD_AE4PowerConsumed real NOT NULL DEFAULT '0'"
        ' Fuel columns come in four sets: an unsuffixed total, then _ME, _AE and _OT. The
        ' unsuffixed set shares its names with ERReportItems.
        nstrSQLAddTableERDetailItems = nstrSQLAddTableERDetailItems &
            ", ERD_HSFO180 real NOT NULL DEFAULT '0', ERD_HSFO380 real NOT NULL DEFAULT '0', ERD_LSFO180 real NOT NULL DEFAULT '0', ERD_LSFO380 real NOT NULL DEFAULT '0', " &
            "ERD_MDO real NOT NULL DEFAULT '0', ERD_MDOCB real NOT NULL DEFAULT '0', ERD_MGO real NOT NULL DEFAULT '0', ERD_LS080 real NOT NULL DEFAULT '0', " &
            "ERD_HSFO180_ME real NOT NULL DEFAULT '0', ERD_HSFO380_ME real NOT NULL DEFAULT '0', ERD_LSFO180_ME real NOT NULL DEFAULT '0', ERD_LSFO380_ME real NOT NULL DEFAULT '0', ERD_MDO_ME real NOT NULL DEFAULT '0', ERD_MDOCB_ME real NOT NULL DEFAULT '0', ERD_MGO_ME real NOT NULL DEFAULT '0', ERD_LS080_ME real NOT NULL DEFAULT '0', " &
            "ERD_HSFO180_AE real NOT NULL DEFAULT '0', ERD_HSFO380_AE real NOT NULL DEFAULT '0', ERD_LSFO180_AE real NOT NULL DEFAULT '0', ERD_LSFO380_AE real NOT NULL DEFAULT '0', ERD_MDO_AE real NOT NULL DEFAULT '0', ERD_MDOCB_AE real NOT NULL DEFAULT '0', ERD_MGO_AE real NOT NULL DEFAULT '0', ERD_LS080_AE real NOT NULL DEFAULT '0', " &
            "ERD_HSFO180_OT real NOT NULL DEFAULT '0', ERD_HSFO380_OT real NOT NULL DEFAULT '0', ERD_LSFO180_OT real NOT NULL DEFAULT '0', ERD_LSFO380_OT real NOT NULL DEFAULT '0', ERD_MDO_OT real NOT NULL DEFAULT '0', ERD_MDOCB_OT real NOT NULL DEFAULT '0', ERD_MGO_OT real NOT NULL DEFAULT '0', ERD_LS080_OT real NOT NULL DEFAULT '0'"
        ' Again, each appended fragment starts with ", " because the one before it ends on a
        ' column definition.
        nstrSQLAddTableERDetailItems = nstrSQLAddTableERDetailItems &
            ", ERD_OLENGCYL real NOT NULL DEFAULT '0', ERD_OLENGCYLLSFO real NOT NULL DEFAULT '0', ERD_OLENGSYS real NOT NULL DEFAULT '0', ERD_OLENGSYSAUX real NOT NULL DEFAULT '0', ERD_OLOTHERS real NOT NULL DEFAULT '0', " &
            "ERD_OLGEARML100 real NOT NULL DEFAULT '0', ERD_OLGEARML150 real NOT NULL DEFAULT '0', ERD_OLGEARML220 real NOT NULL DEFAULT '0', ERD_OLGEARML320 real NOT NULL DEFAULT '0', ERD_OLGEARML460 real NOT NULL DEFAULT '0', ERD_OLGEARSC220 real NOT NULL DEFAULT '0', ERD_OLGEARSC320 real NOT NULL DEFAULT '0', ERD_OLSTTUBBIO220 real NOT NULL DEFAULT '0', " &
            "ERD_OLTURBML1 real NOT NULL DEFAULT '0', ERD_OLTURBML2 real NOT NULL DEFAULT '0', ERD_OLTURBSC1 real NOT NULL DEFAULT '0', " &
            "ERD_OLHYDRML015 real NOT NULL DEFAULT '0', ERD_OLHYDRML032 real NOT NULL DEFAULT '0', ERD_OLHYDRML046 real NOT NULL DEFAULT '0', " &
            "ERD_OLHYDRML068 real NOT NULL DEFAULT '0', ERD_OLHYDRML100 real NOT NULL DEFAULT '0', ERD_OLCOMPML1 real NOT NULL DEFAULT '0', ERD_OLCOMPML2 real NOT NULL DEFAULT '0', " &
            "ERD_OLCOMPSC1 real NOT NULL DEFAULT '0', ERD_OLCOMPSC2 real NOT NULL DEFAULT '0', ERD_OLREFRML1 real NOT NULL DEFAULT '0', ERD_OLREFRML2 real NOT NULL DEFAULT '0', " &
            "ERD_OLREFRSC1 real NOT NULL DEFAULT '0', ERD_OLREFRSC2 real NOT NULL DEFAULT '0', " &
            "ERD_OLTHERMA real NOT NULL DEFAULT '0', ERD_OLGREASE1 real NOT NULL DEFAULT '0', ERD_OLGREASE2 real NOT NULL DEFAULT '0', ERD_OLGREASE3 real NOT NULL DEFAULT '0'"
        ' As with ERReportItems, this last append closes both the key list and the statement.
        nstrSQLAddTableERDetailItems = nstrSQLAddTableERDetailItems & ", PRIMARY KEY(ERD_ItemStamp))"

        ' This statement is the longest in the method. It is still sent as one command, so the
        ' table is either created whole or not at all.
        Dim nSQLVESSELAddTableERDetailItems As New SqlConnection(nConnectionString)
        ' The text here is built from four pieces: the main columns, the four fuel sets, the oil
        ' set and the key clause. The server reports a syntax error in any piece against the whole
        ' statement, and the step then records -1.
        Dim nCMDVESSELAddTableERDetailItems As New SqlCommand(nstrSQLAddTableERDetailItems, nSQLVESSELAddTableERDetailItems)

        Try
            nSQLVESSELAddTableERDetailItems.Open()
            nCMDVESSELAddTableERDetailItems.ExecuteNonQuery()
            nSQLVESSELAddTableERDetailItems.Close()
            DatabasesERDetailItems = 1
            strLogReport &= "Database: ERDetailItems - created - OK" & vbLf
        Catch ex As Exception
            nSQLVESSELAddTableERDetailItems.Close()
            If Not funIsSqlError(ex, 2714) Then
                DatabasesERDetailItems = -1
                strLogReport &= "Database: ERDetailItems - NOT created - Error" & vbLf
            End If
        End Try

        ' DRM_MonitoringType is nvarchar(1), so any longer value is rejected on insert.
        Dim DatabasesDRMonitoring As Integer = 0
        ' integer is the T-SQL synonym for int, so DRM_DRElementNumber and DRM_MonitoringNumber
        ' have the same type as the int columns in the other tables.
        Dim nstrSQLAddTableDRMonitoring As String = "CREATE TABLE DRMonitoring (DRM_ItemStamp nvarchar(50) NOT NULL DEFAULT '', DRM_IsDeleted bit NOT NULL DEFAULT 'False', " &
            "DRM_DRNumber nvarchar(20) NOT NULL DEFAULT '', " &
            "DRM_DRElementNumber integer NOT NULL DEFAULT '0', DRM_MonitoringNumber integer NOT NULL DEFAULT '0', DRM_MonitoringType nvarchar(1) NOT NULL DEFAULT '', " &
            "DRM_MonitoringDetails nvarchar(200) NOT NULL DEFAULT '', " &
            "DRM_MonitoringIncharged nvarchar(20) NOT NULL DEFAULT '', DRM_MonitoringSolved bit NOT NULL DEFAULT 'False', PRIMARY KEY(DRM_ItemStamp))"
        Dim nSQLVESSELAddTableDRMonitoring As New SqlConnection(nConnectionString)
        Dim nCMDVESSELAddTableDRMonitoring As New SqlCommand(nstrSQLAddTableDRMonitoring, nSQLVESSELAddTableDRMonitoring)
        Try
            nSQLVESSELAddTableDRMonitoring.Open()
            nCMDVESSELAddTableDRMonitoring.ExecuteNonQuery()
            nSQLVESSELAddTableDRMonitoring.Close()
            ' This step writes no log line on success. A created DRMonitoring table shows only
            ' through its flag of 1 in the total.
            DatabasesDRMonitoring = 1
        Catch ex As Exception
            nSQLVESSELAddTableDRMonitoring.Close()
            ' As in the tables above, an existing DRMonitoring leaves the flag at 0 and writes
            ' nothing. Because success writes nothing either, a rerun leaves no trace of this step
            ' in the report.
            If Not funIsSqlError(ex, 2714) Then
                DatabasesDRMonitoring = -1
                strLogReport &= "Database: DRMonitoring - NOT created - Error" & vbLf
            End If
        End Try

        'CHECK AND UPDATE (ADD COLUMN)

        'STATUS
        Dim DatabasesStatus As Integer = 0
        ' All four columns are added in one statement, so either all four are added or none are.
        ' Because each is NOT NULL with a default, existing Status rows are filled with False.
        Dim nstrSQLUpdateTableStatus As String = "ALTER TABLE Status ADD Status_IsStandardRevolutions bit NOT NULL DEFAULT 'False', " &
            "Status_IsStandardFuelIndex bit NOT NULL DEFAULT 'False', Status_IsStandardSlip bit NOT NULL DEFAULT 'False', " &
            "Status_IsStandardFreeVolume bit NOT NULL DEFAULT 'False'"
        ' Each DEFAULT here, as in every CREATE statement above, becomes a constraint with a name
        ' the server generates. Dropping one of these columns later first requires finding and
        ' dropping that constraint.
        Dim nSQLVESSELUpdateTableStatus As New SqlConnection(nConnectionString)
        Dim nCMDVESSELUpdateTableStatus As New SqlCommand(nstrSQLUpdateTableStatus, nSQLVESSELUpdateTableStatus)
        ' If the Status table does not exist, the server gives a different message. The step then
        ' records -1 and the method returns False.
        Try
            ' Like DRMonitoring, success here adds no log line. A completed Status upgrade shows
            ' only through its flag of 1 in the tally.
            nSQLVESSELUpdateTableStatus.Open()
            nCMDVESSELUpdateTableStatus.ExecuteNonQuery()
            nSQLVESSELUpdateTableStatus.Close()
            DatabasesStatus = 1
        Catch ex As Exception
            nSQLVESSELUpdateTableStatus.Close()
            ' Only a duplicate Status_IsStandardRevolutions is recognised as already upgraded. A
            ' database that has the other three columns but lacks this one fails here with a
            ' different message.
            If Not (funIsSqlError(ex, 2705) AndAlso ex.Message.Contains("Status_IsStandardRevolutions")) Then
                ' Any failure other than that one duplicate, such as a missing Status table or a
                ' lost connection, sets -1. Because the Array.IndexOf check below looks for -1,
                ' this alone makes the function return False.
                DatabasesStatus = -1
                strLogReport &= "Database: Status - NOT upgraded to 4.1 - Error" & vbLf
            End If
        End Try

        ' This sums 21 flags, 20 tables plus the Status change. The shared tables created above
        ' are not part of it.
        Dim DatabasesTest As Integer = DatabasesMALocationsVESSEL + DatabasesMAAddressesVESSEL + DatabasesMAAdvancedReportsVESSEL +
            DatabasesMAComponentsVESSEL + DatabasesMALogItemsVESSEL + DatabasesMALogReportsVESSEL +
            DatabasesMALogTransactionsVESSEL + DatabasesMALayoutsVESSEL + DatabasesMAJobsVESSEL +
            DatabasesROHeadersVESSEL + DatabasesROItemsVESSEL + DatabasesWOWorkOrderGroupsVESSEL + DatabasesWOHeadersVESSEL + DatabasesWOItemsVESSEL +
            DatabasesMADrawings + DatabasesEREngines + DatabasesERItems + DatabasesERReportItems + DatabasesERDetailItems + DatabasesDRMonitoring + DatabasesStatus
        ' A failed step must not be offset by a created one, so any -1 moves the total away from 0.
        If Array.IndexOf(New Integer() {DatabasesMALocationsVESSEL, DatabasesMAAddressesVESSEL, DatabasesMAAdvancedReportsVESSEL,
            DatabasesMAComponentsVESSEL, DatabasesMALogItemsVESSEL, DatabasesMALogReportsVESSEL,
            DatabasesMALogTransactionsVESSEL, DatabasesMALayoutsVESSEL, DatabasesMAJobsVESSEL,
            DatabasesROHeadersVESSEL, DatabasesROItemsVESSEL, DatabasesWOWorkOrderGroupsVESSEL, DatabasesWOHeadersVESSEL, DatabasesWOItemsVESSEL,
            DatabasesMADrawings, DatabasesEREngines, DatabasesERItems, DatabasesERReportItems, DatabasesERDetailItems, DatabasesDRMonitoring, DatabasesStatus}, -1) >= 0 Then
            ' Forcing -1 sends the run to Case Else whatever the sum was. Without it, one created
            ' table, one failed table and nineteen existing ones would sum to 1 + (-1) + 0 = 0 and
            ' be reported as already present.
            DatabasesTest = -1
        End If

        ' Only the exact totals 0 and 21 return True. A run where some tables were created and the
        ' rest already existed gives a total in between and returns False. For example, 5 created
        ' and 16 existing gives 5.
        Select Case DatabasesTest
            ' A total of 0 is read as every counted object already being present.
            Case 0
                ' This line appears only when nothing was created and nothing failed among the 21
                ' counted steps. Any lines from the shared block still come before it in the
                ' report.
                strLogReport &= "Tables already exist." & vbLf
                ' Returning True here lets a repeated run against an already upgraded vessel
                ' database succeed without changing anything.
                returnValue = True
            ' 21 means every counted step created its object. No line is added here because each
            ' step already logged its own result.
            Case 21 'Bilo koja druga kombinacija 1 je greska
                returnValue = True
            ' Any -1 pulls the total below 21. For example, 20 created and one failed gives 19,
            ' which lands here.
            Case Else
                ' This is appended after any per-step error lines, so the report ends with the
                ' overall verdict. The shared-table results have no part in choosing this branch.
                strLogReport &= "Table generation error. Ship database version not updated to 4.1." & vbLf
                returnValue = False
        End Select

        ' Only the Boolean is returned. The text gathered in strLogReport stays inside this
        ' method.
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns True only when ex is itself a SqlException whose Number equals nNumber. TryCast
    ''' yields Nothing for a Nothing argument or any other exception type, and AndAlso then skips
    ''' reading Number. Number is the number of the first error the server sent. A later entry in
    ''' the exception's Errors collection or an inner exception is not examined. Being Shared, it
    ''' reads no instance state.
    ''' </summary>
    Private Shared Function funIsSqlError(ByVal ex As Exception, ByVal nNumber As Integer) As Boolean
        Dim sqlEx As SqlException = TryCast(ex, SqlException)
        Return sqlEx IsNot Nothing AndAlso sqlEx.Number = nNumber
    End Function

#End Region


End Class
