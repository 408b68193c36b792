' Upgrades a vessel's SQL Server databases from one program version to the next, with one function
' per version jump. Each function adds columns or a table with ALTER/CREATE statements and inserts
' or edits rows through the application's record classes. Every DDL step runs on its own
' short-lived connection and moves a running counter down by one. That happens either because
' ExecuteNonQuery returns -1 for such statements or because the catch block recognises a column or
' table that is already there. Record steps subtract or add the counts their update calls return.
' Most functions then compare the counter with a fixed negative target, show a modal success or
' failure box and return the matching Boolean.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Upgrade database"

    ''' <summary>
    ''' Applies the 6.6 to 6.7 changes: new fuel columns on ERReportItems and ERDetailItems and
    ''' three new clsFuel records. It succeeds only when the counter reaches -5. Worked case on a
    ''' Ship with none of the columns yet: each ALTER gives -1, and if the three UpdateNew calls
    ''' return 3 in total the counter ends at 0 - 1 - 1 - 3 = -5. The vessel object built from
    ''' nVesselItemStamp supplies the DBSystem and timetable checks and the name shown in the
    ''' message box.
    ''' </summary>
    Private Function funConvertDatabaseFrom66To67(ByVal nVesselItemStamp As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean

        '
        Dim blnTimetableVessel As Boolean = True
        Dim blnReturn As Boolean = True
        ' Running step counter. Each completed step lowers it by one, so the target at the end is
        ' minus the number of steps.
        Dim intReturn As Integer = 0
        '
        Dim clsVessel As New clsVessel(nVesselItemStamp, New clsVesselPathCollection)

        'Vessel
        If nVesselConnectionString <> "" Then
            '09.0 - Fuels
            Dim strConnectionString = nVesselConnectionString
            ' A new connection per step keeps the steps independent: a failure in one is caught,
            ' and the next step still opens its own connection.
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' A single ALTER TABLE statement adds all three columns or none. NOT NULL with a
            ' DEFAULT makes SQL Server fill rows that already exist with 0, so the constraint
            ' holds on tables that already have data.
            Dim SQLString As String = "ALTER TABLE ERReportItems ADD " & _
                                        "ERR_LS700 real NOT NULL DEFAULT '0', " & _
                                        "ERR_LS05080 real NOT NULL DEFAULT '0', " & _
                                        "ERR_LS05700 real NOT NULL DEFAULT '0'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                ' For ALTER and CREATE statements ExecuteNonQuery returns -1, so a successful run
                ' adds -1. That is the same amount the catch block subtracts for columns already
                ' present.
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                ' Close is repeated here because the Close inside Try is skipped when Open or
                ' ExecuteNonQuery throws.
                SQLConnect.Close()
                ' Only columns that are there already (2705: column names in each table must be
                ' unique) count the step as done; any other failure leaves the total short.
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            'ERDetailItem
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' Twelve columns: the same three fuel quantities as a total and again split by the
            ' _ME, _AE and _OT suffixes. As above, they are all added together or not at all.
            Dim SQLString As String = "ALTER TABLE ERDetailItems ADD " & _
                                        "ERD_LS700 real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05080 real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05700 real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS700_ME real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05080_ME real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05700_ME real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS700_AE real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05080_AE real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05700_AE real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS700_OT real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05080_OT real NOT NULL DEFAULT '0', " & _
                                        "ERD_LS05700_OT real NOT NULL DEFAULT '0'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If


        'fuels
        If nVesselConnectionString <> "" Then
            ' Fuel records are inserted only when the vessel database belongs to a Ship. Any other
            ' DBSystem value counts the three fuel steps as done by subtracting 3 directly, so
            ' those databases can still reach -5.
            If clsVessel.VesselStatus.DBSystem = "Ship" Then
                ' IsTimetableVessel is Boolean, so the two cases cover every value. Case False
                ' handles ordinary ships, and Case blnTimetableVessel, which is always True here,
                ' handles timetable ships.
                Select Case clsVessel.VesselStatus.IsTimetableVessel
                    Case False
                        'fuel consumption
                        Dim clsReturn1 As New clsFuel("01LS 700", nVesselConnectionString, "", 3.114)
                        ' UpdateNew's result is subtracted, so the -5 target assumes the three
                        ' calls in this branch return 3 in total.
                        intReturn -= clsReturn1.UpdateNew("Ship", False, "")
                        Dim clsReturn2 As New clsFuel("05LS 080", nVesselConnectionString, "", 3.151)
                        ' 05LS 080 is flagged with MERefers before it is saved only in the
                        ' non-timetable branch.
                        clsReturn2.MERefers = True
                        intReturn -= clsReturn2.UpdateNew("Ship", False, "")
                        Dim clsReturn3 As New clsFuel("05LS 700", nVesselConnectionString, "", 3.114)
                        intReturn -= clsReturn3.UpdateNew("Ship", False, "")
                        'LSFO 380
                        Dim clsLSFO380 As New clsFuel(clsVessel.DatabaseConnectionString)
                        clsLSFO380.Load("LSFO 380")
                        clsLSFO380.MERefers = False
                        clsLSFO380.AERefers = False
                        clsLSFO380.BoilerRefers = False
                        clsLSFO380.IncineratorRefers = False
                        clsLSFO380.OtherRefers = False
                        ' The result of UpdateEdit is not added to intReturn, so this edit takes
                        ' no part in the -5 check.
                        clsLSFO380.UpdateEdit("Ship", False, "")
                    ' Timetable ships get the same three fuels but neither the MERefers flag nor
                    ' the LSFO 380 change.
                    Case blnTimetableVessel
                        'fuel consumption
                        Dim clsReturn1 As New clsFuel("01LS 700", nVesselConnectionString, "", 3.114)
                        intReturn -= clsReturn1.UpdateNew("Ship", False, "")
                        Dim clsReturn2 As New clsFuel("05LS 080", nVesselConnectionString, "", 3.151)
                        intReturn -= clsReturn2.UpdateNew("Ship", False, "")
                        Dim clsReturn3 As New clsFuel("05LS 700", nVesselConnectionString, "", 3.114)
                        intReturn -= clsReturn3.UpdateNew("Ship", False, "")
                End Select
            Else
                intReturn -= 3
            End If
        End If

        '
        If intReturn = -5 Then
            ' Target -5 is the two ALTER steps plus the three fuel inserts, or the fixed -3 when
            ' the database is not a Ship. An empty nVesselConnectionString skips every step and
            ' leaves the counter at 0, which shows the failure message.
            XtraMessageBox.Show("Database convertion from 6.6 to 6.7 - completed succesfully.", clsVessel.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 6.6 to 6.7 - NOT completed succesfully.", clsVessel.VesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Applies 6.5 to 6.6: due-window columns on MAJobs and MALayouts and an archive flag on
    ''' MALogReports. It then copies each non-'H' job's DueDate into the new DueWindowDate. Only the
    ''' three DDL steps count toward the -3 target.
    ''' </summary>
    Private Function funConvertDatabaseFrom65To66(ByVal nVesselName As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean

        '
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        ' Sum of the UpdateEditDate results from the job loop. The success check does not read it.
        Dim intJobs As Integer = 0
        '
        'Vessel
        If nVesselConnectionString <> "" Then
            '07.1 - MAJobs
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' Adding a NOT NULL date column with DEFAULT GETDATE() stamps every existing job row
            ' with the date the upgrade runs. The loop further down then replaces that value for
            ' jobs whose PeriodType is not 'H'.
            Dim SQLString As String = "ALTER TABLE MAJobs ADD " & _
                                        "MAJ_IsDueWindow bit NOT NULL DEFAULT 'False', " & _
                                        "MAJ_DueWindowType nvarchar(10) NOT NULL DEFAULT '', " & _
                                        "MAJ_DueWindowValue integer NOT NULL DEFAULT '1', " & _
                                        "MAJ_DueWindowDate date NOT NULL DEFAULT GETDATE()"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            'MALayouts
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE MALayouts ADD " & _
                                        "MAY_IsDueWindow bit NOT NULL DEFAULT 'False', " & _
                                        "MAY_DueWindowType nvarchar(10) NOT NULL DEFAULT '', " & _
                                        "MAY_DueWindowValue integer NOT NULL DEFAULT '1'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            'MALogReports
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE MALogReports ADD " & _
                                        "MAR_IsArchive bit NOT NULL DEFAULT 'False'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        'MAJob
        Dim clsList As New clsMAJobList(nVesselConnectionString, nVesselsConnectionString, False)
        ' The job list is built and walked even when nVesselConnectionString is empty, unlike the
        ' DDL steps. It comes after the ALTER blocks that create the DueWindowDate column it
        ' writes.
        For intN = 0 To clsList.Count - 1
            Dim clsItem As clsMAJob = clsList.Item(intN)
            'update
            If clsItem.PeriodType <> "H" Then
                'DueWindowDate
                clsItem.DueWindowDate = clsItem.DueDate
                ' DBSystem here is the class member, not a parameter. Jobs with PeriodType 'H' are
                ' not saved, so they keep the GETDATE() default.
                intJobs += clsItem.UpdateEditDate(DBSystem, False, "")
            End If
            'clsItem dispose
            clsItem = Nothing
        Next intN

        '
        If intReturn = -3 Then
            ' Target -3 is one per ALTER block, whether that block ran or found its columns
            ' already present.
            XtraMessageBox.Show("Database convertion from 6.5 to 6.6 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 6.5 to 6.6 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Deletes every info panel event listed from the fleet database. It reports success only when
    ''' the UpdateDelete results add up to the number of events: for example, 4 events each
    ''' returning 1 give 4, which equals Count. An empty list (0 = 0) or an empty connection string
    ''' returns True. Unlike the other conversions, it shows no message box.
    ''' </summary>
    Private Function funConvertDatabaseFrom64To65(ByVal nVesselsConnectionString As String) As Boolean

        '
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        If nVesselsConnectionString <> "" Then
            ' The list comes from nVesselsConnectionString, the fleet database, not from a single
            ' vessel's database.
            Dim clsList As New clsInfoPanelEventList(nVesselsConnectionString)
            For N As Integer = 0 To clsList.Count - 1
                intReturn += clsList.Item(N).UpdateDelete()
            Next N
            ' A sum different from Count, for instance because one UpdateDelete returned 0, makes
            ' the step return False.
            If intReturn = clsList.Count Then
                blnReturn = True
            Else
                blnReturn = False
            End If
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Adds MAT_ROIItemStamp to MALogTransactions. There is one DDL step, so success means -1, from
    ''' either the ALTER itself or a column that already exists.
    ''' </summary>
    Private Function funConvertDatabaseFrom62To63(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        '
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        'Vessel
        If nVesselConnectionString <> "" Then
            'MALogTransactions
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE MALogTransactions " & _
                                      "ADD MAT_ROIItemStamp nvarchar(50) NOT NULL DEFAULT ''"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try

        End If

        '
        If intReturn = -1 Then
            XtraMessageBox.Show("Database convertion from 6.2 to 6.3 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 6.2 to 6.3 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Adds MAJ_CriticalEquipmentNumber, up to 20 characters and empty by default, to MAJobs. It
    ''' uses the same single-step pattern, with target -1.
    ''' </summary>
    Private Function funConvertDatabaseFrom61To62(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        '
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        'Vessel
        If nVesselConnectionString <> "" Then
            'MAJobs
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE MAJobs " & _
                                      "ADD MAJ_CriticalEquipmentNumber nvarchar(20) NOT NULL DEFAULT ''"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try

        End If

        '
        If intReturn = -1 Then
            XtraMessageBox.Show("Database convertion from 6.1 to 6.2 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 6.1 to 6.2 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Adds DeliveryNote, empty by default, to DRFuelOperation. It is a single DDL step with target
    ''' -1.
    ''' </summary>
    Private Function funConvertDatabaseFrom60To61(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        '
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        'Vessel
        If nVesselConnectionString <> "" Then
            'DRFuelOperation
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE DRFuelOperation " & _
                                      "ADD DeliveryNote nvarchar(30) NOT NULL DEFAULT ''"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If intReturn = -1 Then
            ' An empty nVesselConnectionString leaves the counter at 0, so this function reports
            ' failure rather than skipping silently.
            XtraMessageBox.Show("Database convertion from 6.0 to 6.1 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 6.0 to 6.1 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Applies 5.7 to 5.8: new CF values for five fuels, a Hydrostatics table, an empty-weight
    ''' column on the fleet Vessels table and a water-density column on DRItems. Each of the four
    ''' steps contributes -1, which gives the -4 target. The Vessels step uses
    ''' nVesselsConnectionString and the other steps use nVesselConnectionString.
    ''' </summary>
    Private Function funConvertDatabaseFrom57To58(ByVal nVesselName As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        'Version 5.8 - DWT Calculator
        'Version 5.8 - Distance calculator
        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        'Vessel
        If nVesselConnectionString <> "" Then
            'LS380
            Dim intFuelsCF As Integer = 0
            ' The fuel step counts as done only when all five listed fuels are present and their
            ' UpdateEditWithoutExport results add up to exactly 5. A database missing any of them
            ' leaves the counter one short.
            Dim clsFuels As New clsFuels(nVesselConnectionString)
            For N As Integer = 0 To clsFuels.FuelsCollection.Count - 1
                ' ElementAt walks the collection by position. The loop only changes values of
                ' existing entries and never adds or removes keys, so the indexes stay valid.
                Dim clsKey As KeyValuePair(Of String, clsFuel) = clsFuels.FuelsCollection.ElementAt(N)
                Select Case clsKey.Key
                    ' MDO, MDO c/b and MGO match empty cases and stay unchanged, as does any key
                    ' not named here.
                    Case Is = "MDO"
                    Case Is = "MDO c/b"
                    Case Is = "MGO"
                    Case Is = "LSFO 180"
                        ' Each named fuel gets its CF set and is saved at once. 01LS 080 gets
                        ' 3.151 and the other four get 3.114.
                        clsFuels.FuelsCollection.Item("LSFO 180").CF = 3.114
                        intFuelsCF += clsFuels.FuelsCollection.Item("LSFO 180").UpdateEditWithoutExport(False, "")
                    Case Is = "LSFO 380"
                        clsFuels.FuelsCollection.Item("LSFO 380").CF = 3.114
                        intFuelsCF += clsFuels.FuelsCollection.Item("LSFO 380").UpdateEditWithoutExport(False, "")
                    Case Is = "01LS 080"
                        clsFuels.FuelsCollection.Item("01LS 080").CF = 3.151
                        intFuelsCF += clsFuels.FuelsCollection.Item("01LS 080").UpdateEditWithoutExport(False, "")
                    Case Is = "HSFO 180"
                        clsFuels.FuelsCollection.Item("HSFO 180").CF = 3.114
                        intFuelsCF += clsFuels.FuelsCollection.Item("HSFO 180").UpdateEditWithoutExport(False, "")
                    Case Is = "HSFO 380"
                        clsFuels.FuelsCollection.Item("HSFO 380").CF = 3.114
                        intFuelsCF += clsFuels.FuelsCollection.Item("HSFO 380").UpdateEditWithoutExport(False, "")
                End Select
            Next
            If intFuelsCF = 5 Then
                intReturn += -1
            End If
        End If

        'Vessel
        If nVesselConnectionString <> "" Then
            '05.8
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' HYD_ItemStamp is the primary key. Because the table starts empty, the defaults only
            ' matter for later inserts that leave a column out.
            Dim SQLString As String = "CREATE TABLE Hydrostatics (" & _
                                        "HYD_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " & _
                                        "HYD_Comments nvarchar(MAX) NOT NULL DEFAULT '', " & _
                                        "HYD_Draft real NOT NULL DEFAULT '0', " & _
                                        "HYD_Density real NOT NULL DEFAULT '0', " & _
                                        "HYD_V real NOT NULL DEFAULT '0', " & _
                                        "HYD_D real NOT NULL DEFAULT '0', " & _
                                        "PRIMARY KEY(HYD_ItemStamp))"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                ' An existing table counts as done only when ex.Message equals this exact text.
                ' Any other message, including the same error in different wording, is not
                ' counted.
                If ex.Message = "There is already an object named 'Hydrostatics' in the database." Then
                    intReturn += -1
                End If
            End Try

        End If

        '
        If nVesselsConnectionString <> "" Then
            Dim strConnectionString = nVesselsConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' This step runs against the fleet database, and every existing vessel row receives
            ' 5526.82 as its empty weight.
            Dim SQLString As String = "ALTER TABLE Vessels ADD MRVVesselEmptyWeight real NOT NULL DEFAULT '5526.82'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' Existing DRItems rows get a water density of 1.
            Dim SQLString As String = "ALTER TABLE DRItems ADD DRI_WaterDensity real NOT NULL DEFAULT '1'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If intReturn = -4 Then
            ' Target -4 is the fuel CFs plus Hydrostatics plus the Vessels column plus the DRItems
            ' column. With an empty vessel string only the Vessels step can run, so the total is
            ' -1 at best.
            XtraMessageBox.Show("Database convertion from 5.7 to 5.8 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 5.7 to 5.8 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

    ''' <summary>
    ''' Applies 5.6 to 5.7. It widens VesselOwner, adds owner, company and MRV weighting columns to
    ''' Vessels, adds DRI_DWTCarried to DRItems and creates six cargo types on Office databases. On
    ''' Ship databases it re-saves every component's in-stock value. The -9 target counts the three
    ''' DDL steps and the six cargo inserts; the component pass does not affect it.
    ''' </summary>
    Private Function funConvertDatabaseFrom56To57(ByVal nVesselName As String, ByVal IsRoPax As Boolean, ByVal VesselDBSystem As String, ByVal nVesselConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        'Version 5.7 - Editable Vessel Information
        'Version 5.7 - Basic Hydrostatics and Stability Data
        'Version 5.7 - Buses Loading on RoPax Ship
        'Version 5.7 - Cargo capacity caravans and mobile homes

        Dim blnReturn As Boolean = True
        Dim intReturn As Integer = 0
        '
        'Vessel
        If nVesselsConnectionString <> "" Then
            'Vessels
            Dim strConnectionString = nVesselsConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' This catch block counts no error as done, so any failure of this statement keeps the
            ' total from reaching -9.
            Dim SQLString As String = "ALTER TABLE Vessels ALTER COLUMN VesselOwner nvarchar(100) NOT NULL"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
            End Try
        End If

        'Vessels
        If nVesselsConnectionString <> "" Then
            'Vessels
            Dim strConnectionString = nVesselsConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            ' Existing vessel rows receive these defaults, for example 'Mass method' for
            ' MRVAllocationMethod and 15 for MRVBusWeight.
            Dim SQLString As String = "ALTER TABLE Vessels ADD " & _
                                        "PortOfRegistry nvarchar(50) NOT NULL DEFAULT '', " & _
                                        "IceClass nvarchar(50) NOT NULL DEFAULT '', " & _
                                        "GrossTonnage nvarchar(20) NOT NULL DEFAULT '', " & _
                                        "EEDIEVI nvarchar(50) NOT NULL DEFAULT '', " & _
                                        "VesselOwnerAddress nvarchar(MAX) NOT NULL DEFAULT '', " & _
                                        "VesselCompany nvarchar(100) NOT NULL DEFAULT '', " & _
                                        "VesselCompanyAddress nvarchar(MAX) NOT NULL DEFAULT '', " & _
                                        "MRVContactItemStamp nvarchar(50) NOT NULL DEFAULT '', " & _
                                        "MRVAllocationMethod nvarchar(50) NOT NULL DEFAULT 'Mass method', " & _
                                        "MRVPassengerWeight real NOT NULL DEFAULT '0.1', " & _
                                        "MRVCarWeight real NOT NULL DEFAULT '1.5', " & _
                                        "MRVBusWeight real NOT NULL DEFAULT '15', " & _
                                        "MRVCaravanSWeight real NOT NULL DEFAULT '1', " & _
                                        "MRVCaravanMWeight real NOT NULL DEFAULT '2', " & _
                                        "MRVCaravanLWeight real NOT NULL DEFAULT '2.5', " & _
                                        "MRVMobileHomeWeight real NOT NULL DEFAULT '3.5', " & _
                                        "MRVMotorcycleWeight real NOT NULL DEFAULT '0.2'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            Dim strConnectionString = nVesselConnectionString
            Dim SQLConnect As New SqlConnection(strConnectionString)
            Dim SQLString As String = "ALTER TABLE DRItems ADD DRI_DWTCarried real NOT NULL DEFAULT '0'"
            Dim SQLCommand As New SqlCommand(SQLString, SQLConnect)
            Dim intLocalReturn As Integer
            Try
                SQLConnect.Open()
                intLocalReturn = SQLCommand.ExecuteNonQuery
                intReturn += intLocalReturn
                SQLConnect.Close()
            Catch ex As Exception
                SQLConnect.Close()
                If funIsSqlError(ex, 2705) Then intReturn -= 1
            End Try
        End If

        '
        If nVesselConnectionString <> "" Then
            'Cargo
            If VesselDBSystem = "Office" Then
                ' Six fixed cargo types are inserted one by one. Each N from 1 to 6 fills a fresh
                ' clsCargo with a name, the unit 'pcs' and a length note stored as plain text, so
                ' L=1,5m keeps its comma.
                For N As Integer = 1 To 6 Step 1
                    Dim clsCargo As New clsCargo(nVesselConnectionString)
                    Select Case N
                        Case Is = 1
                            clsCargo.CargoName = "Buses"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=12m"
                        Case Is = 2
                            clsCargo.CargoName = "Caravans (small)"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=3m"
                        Case Is = 3
                            clsCargo.CargoName = "Caravans (medium)"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=6m"
                        Case Is = 4
                            clsCargo.CargoName = "Caravans (large)"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=10m"
                        Case Is = 5
                            clsCargo.CargoName = "Mobile homes"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=8m"
                        Case Is = 6
                            clsCargo.CargoName = "Motorcycles"
                            clsCargo.CargoUnit = "pcs"
                            clsCargo.Comments = "L=1,5m"
                    End Select
                    ' On RoPax vessels every new cargo is flagged with Refers; on other vessels
                    ' the flag is left as constructed.
                    If IsRoPax Then
                        clsCargo.Refers = True
                    End If
                    ' Each result is subtracted, so the -9 target needs the six UpdateNew results
                    ' to add up to 6.
                    intReturn -= clsCargo.UpdateNew(VesselDBSystem, True)
                Next N
            Else 'ship
                ' Ship databases skip the inserts but still count the six cargo steps, so both
                ' branches can reach -9.
                intReturn -= 6
            End If
        End If

        'update ComponentInStock
        If nVesselConnectionString <> "" AndAlso VesselDBSystem = "Ship" Then
            ' This modal notice has to be dismissed before the component pass starts, since
            ' re-saving every component can take a while.
            XtraMessageBox.Show("Database upgrade. It may take few minutes.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Loads the components with True and "Polish" as the last arguments. Each one is
            ' re-saved with UpdateEditInStock, and those results are not counted.
            Dim clsList As New clsMAComponentList(nVesselConnectionString, nVesselsConnectionString, True, "Polish")
            For N = 0 To clsList.Count - 1
                clsList.Item(N).UpdateEditInStock(VesselDBSystem, True)
            Next N
        End If

        '
        If intReturn = -9 Then
            ' Target -9 is the ALTER COLUMN, the Vessels ADD, the DRItems ADD and the six cargo
            ' steps.
            XtraMessageBox.Show("Database convertion from 5.6 to 5.7 - completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = True
        Else
            XtraMessageBox.Show("Database convertion from 5.6 to 5.7 - NOT completed succesfully.", nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            blnReturn = False
        End If

        'return
        Return blnReturn
    End Function

#End Region

End Class
