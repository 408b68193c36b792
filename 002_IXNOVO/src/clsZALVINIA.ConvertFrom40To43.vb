' Upgrades a vessel's SQL Server database schema one step at a time, from 4.0 to 4.1, from 4.1 to
' 4.2 and from 4.2 to 4.3, by running data-definition statements through the given connection
' string. Each function opens a fresh connection for each statement, runs it with ExecuteNonQuery
' and adds the returned value to a running total. ExecuteNonQuery returns -1 for statements other
' than UPDATE, INSERT or DELETE, so each step that works adds -1. Each function judges success by
' comparing the total with minus its number of steps, then shows a DevExpress message box titled
' with the vessel name and returns the outcome. The functions share no state and do not call one
' another, so running them in version order is up to the caller.
Imports System.Data.SqlClient

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region " vesselVoyageDatabase - functions "


    ''' <summary>
    ''' Adds two date columns to Status. Success needs a total of exactly -1, the value
    ''' ExecuteNonQuery gives for one ALTER TABLE. Because the columns are NOT NULL with a GETDATE()
    ''' default, rows already in the table receive the current date.
    ''' </summary>
    Private Function funConvertDatabaseFrom42To43(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        Dim aConvertOK As Boolean = True
        ' Running total of ExecuteNonQuery results. It stays 0 when the connection string is
        ' empty, and the check below reports that as a failure.
        Dim iAffectedRows As Integer = 0

        If nVesselConnectionString <> "" Then
            ' This connection is closed on both the success path and the catch path.
            Dim cnDBConvertAdd As New SqlConnection(nVesselConnectionString)
            Dim cmDBConvertAdd As SqlCommand

            Dim nDBSql As String = "ALTER TABLE Status ADD " &
                                        "Status_UpdatesGeneratedDate date NOT NULL DEFAULT GETDATE(), " &
                                        "Status_UpdatesLoadedDate date NOT NULL DEFAULT GETDATE()"

            cmDBConvertAdd = New SqlCommand(nDBSql, cnDBConvertAdd)

            Try
                cnDBConvertAdd.Open()
                ' For this ALTER TABLE the call returns -1, which brings the total to -1.
                iAffectedRows += cmDBConvertAdd.ExecuteNonQuery()
                cnDBConvertAdd.Close()

            Catch ex As Exception
                ' Any error, including columns that already exist, leaves the total at 0. A
                ' database that already has these columns therefore reports this step as not
                ' completed.
                cnDBConvertAdd.Close()
                '  Exception - NO affected rows - do not increase number of affected rows
            End Try

        End If

        ' -1 means the single ALTER TABLE ran. 0 means it was skipped because of an empty
        ' connection string, or it threw.
        If iAffectedRows = -1 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.2 to 4.3 - completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = True

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.2 to 4.3 - NOT completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = False

        End If

        Return aConvertOK

    End Function

    ''' <summary>
    ''' Creates MATrends and MATrendsReports in two separate attempts, each on its own connection,
    ''' so a failure in the first does not stop the second. Each table adds -1 whether it is created
    ''' now or already exists, so the expected total is -2.
    ''' </summary>
    Private Function funConvertDatabaseFrom41To42(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        Dim aConvertOK As Boolean = True
        Dim iAffectedRows As Integer = 0

        If nVesselConnectionString <> "" Then
            Dim cnDBConvertAdd As New SqlConnection(nVesselConnectionString)
            Dim cmDBConvertAdd As SqlCommand

            Dim nDBSql As String = "CREATE TABLE MATrends (MAB_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAB_IsDeleted bit NOT NULL DEFAULT 'False', " &
                                        "MAB_AdvancedReportItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAB_IsInternal bit NOT NULL DEFAULT 'False', " &
                                        "MAB_TrendTitle nvarchar(200) NOT NULL DEFAULT '', " &
                                        "MAB_TrendDescription nvarchar(255) NOT NULL DEFAULT '', " &
                                        "MAB_TrendPointPage nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAB_TrendPointCell nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAB_TrendUnitTitle nvarchar(100) NOT NULL DEFAULT '', " &
                                        "PRIMARY KEY(MAB_ItemStamp))"

            cmDBConvertAdd = New SqlCommand(nDBSql, cnDBConvertAdd)

            Try
                cnDBConvertAdd.Open()
                iAffectedRows += cmDBConvertAdd.ExecuteNonQuery()
                cnDBConvertAdd.Close()

            Catch ex As Exception
                cnDBConvertAdd.Close()
                ' This is an exact comparison with SQL Server's message text. Any other error, or
                ' the same error worded differently, adds nothing and makes the step fail.
                If ex.Message = "There is already an object named 'MATrends' in the database." Then
                    '  If table already is added then count it as done
                    iAffectedRows += -1
                End If
            End Try

        End If

        If nVesselConnectionString <> "" Then
            Dim cnDBConvertAdd As New SqlConnection(nVesselConnectionString)
            Dim cmDBConvertAdd As SqlCommand

            ' MAS_Date is NOT NULL and has no default, so any insert into this table must supply
            ' it.
            Dim nDBSql As String = "CREATE TABLE MATrendsReports (MAS_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAS_IsDeleted bit NOT NULL DEFAULT 'False', " &
                                        "MAS_JobItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAS_TrendItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "MAS_TrendUnitTitle nvarchar(100) NOT NULL DEFAULT '', " &
                                        "MAS_Date date NOT NULL, " &
                                        "MAS_RunHours integer NOT NULL DEFAULT '0', " &
                                        "MAS_TrendValue real NOT NULL DEFAULT '0', " &
                                        "PRIMARY KEY(MAS_ItemStamp))"

            cmDBConvertAdd = New SqlCommand(nDBSql, cnDBConvertAdd)

            Try
                cnDBConvertAdd.Open()
                iAffectedRows += cmDBConvertAdd.ExecuteNonQuery()
                cnDBConvertAdd.Close()

            Catch ex As Exception
                cnDBConvertAdd.Close()
                ' As with MATrends, only this exact message counts an existing table as done.
                If ex.Message = "There is already an object named 'MATrendsReports' in the database." Then
                    '  If table already is added then count it as done
                    iAffectedRows += -1
                End If
            End Try

        End If

        ' Example: MATrends already exists (-1) and MATrendsReports is created (-1), giving -2 and
        ' success. If the second create fails with some other error, the total is -1 and the step
        ' reports failure.
        If iAffectedRows = -2 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.1 to 4.2 - completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = True

        Else

            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.1 to 4.2 - NOT completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = False

        End If

        Return aConvertOK

    End Function

    ''' <summary>
    ''' Creates DRMonitoring and then adds four flag columns to Status, again with one connection
    ''' per statement. Each part that succeeds contributes -1, so success requires -2.
    ''' </summary>
    Private Function funConvertDatabaseFrom40To41(ByVal nVesselName As String, ByVal nVesselConnectionString As String) As Boolean

        Dim aConvertOK As Boolean = True
        Dim iAffectedRows As Integer = 0

        If nVesselConnectionString <> "" Then
            Dim cnDBConvertAdd As New SqlConnection(nVesselConnectionString)
            Dim cmDBConvertAdd As SqlCommand

            Dim nDBSql As String = "CREATE TABLE DRMonitoring (DRM_ItemStamp nvarchar(50) NOT NULL DEFAULT '', " &
                                        "DRM_IsDeleted bit NOT NULL DEFAULT 'False', " &
                                        "DRM_DRNumber nvarchar(20) NOT NULL DEFAULT '', " &
                                        "DRM_DRElementNumber integer NOT NULL DEFAULT '0', " &
                                        "DRM_MonitoringNumber integer NOT NULL DEFAULT '0', " &
                                        "DRM_MonitoringType nvarchar(1) NOT NULL DEFAULT '', " &
                                        "DRM_MonitoringDetails nvarchar(200) NOT NULL DEFAULT '', " &
                                        "DRM_MonitoringIncharged nvarchar(20) NOT NULL DEFAULT '', " &
                                        "DRM_MonitoringSolved bit NOT NULL DEFAULT 'False', " &
                                        "PRIMARY KEY(DRM_ItemStamp))"

            cmDBConvertAdd = New SqlCommand(nDBSql, cnDBConvertAdd)

            Try
                cnDBConvertAdd.Open()
                iAffectedRows += cmDBConvertAdd.ExecuteNonQuery()
                cnDBConvertAdd.Close()

            Catch ex As Exception
                cnDBConvertAdd.Close()
                ' An existing DRMonitoring table counts as done, so this part still contributes -1
                ' when the function is run again.
                If ex.Message = "There is already an object named 'DRMonitoring' in the database." Then
                    '  If table already is added then count it as done
                    iAffectedRows += -1
                End If
            End Try

        End If


        If nVesselConnectionString <> "" Then
            Dim cnDBConvertAdd As New SqlConnection(nVesselConnectionString)
            Dim cmDBConvertAdd As SqlCommand

            ' Adds the four Status flags in one statement, so they are added together or not at
            ' all. Existing rows get False from the defaults.
            Dim nDBSql As String = "ALTER TABLE Status ADD " &
                                        "Status_IsStandardRevolutions bit NOT NULL DEFAULT 'False', " &
                                        "Status_IsStandardFuelIndex bit NOT NULL DEFAULT 'False', " &
                                        "Status_IsStandardSlip bit NOT NULL DEFAULT 'False', " &
                                        "Status_IsStandardFreeVolume bit NOT NULL DEFAULT 'False'"

            cmDBConvertAdd = New SqlCommand(nDBSql, cnDBConvertAdd)

            Try
                cnDBConvertAdd.Open()
                iAffectedRows += cmDBConvertAdd.ExecuteNonQuery()
                cnDBConvertAdd.Close()

            Catch ex As Exception
                ' Unlike the table creation, a failure of this ALTER is never counted as done,
                ' even when the columns already exist. The total is then left at -1 or 0.
                cnDBConvertAdd.Close()
                '  Exception - NO affected rows - do not increase number of affected rows
            End Try

        End If

        ' Example: DRMonitoring created (-1) plus the ALTER (-1) gives -2. An existing table (-1)
        ' plus a failed ALTER (0) gives -1 and reports failure.
        If iAffectedRows = -2 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.0 to 4.1 - completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = True

        Else

            ' Both outcomes use the Information icon; only the message text and the return value
            ' differ.
            DevExpress.XtraEditors.XtraMessageBox.Show("Database convertion from 4.0 to 4.1 - NOT completed succesfully.",
                       nVesselName & " - database convertion", MessageBoxButtons.OK, MessageBoxIcon.Information)
            aConvertOK = False

        End If

        Return aConvertOK

    End Function

#End Region

End Class
