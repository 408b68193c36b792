' Loads rows of the MALogReports table into a bindable list of clsMALogReportItem objects. Each
' constructor covers one query shape: all reports, archived only, reports awaiting confirmation,
' reports for a list of jobs, named filters, component and job, a job within a date range,
' advanced reports, or a date range with positions. Each one builds its SQL text, opens a
' SqlConnection from the vessel's DatabaseConnectionString and copies every column of each row
' into a new item, which it appends with Add. Errors are caught and shown in a DevExpress message
' box whose caption names the constructor, and the list keeps whatever rows were read before the
' error. Find returns matching item stamps without changing the list. The two Convert methods
' rewrite positions and job titles of items that are already loaded.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
''' <summary>
''' Inheriting BindingList lets grids and editors bind to the list directly and receive a
''' ListChanged notification for each item appended by the constructors.
''' </summary>
Public Class clsMALogReportItemList
    Inherits BindingList(Of clsMALogReportItem)
    Implements IDisposable
    ''' <summary>
    ''' The vessel whose DatabaseConnectionString supplied the rows; most vessel-taking constructors
    ''' store relVessel here before checking that string, and the parameterless constructor leaves
    ''' it Nothing.
    ''' </summary>
    Public Vessel As clsVessel
    Private myReport As clsMALogReportItem

    ''' <summary>
    ''' Creates an empty list with no vessel and runs no query; callers can fill it themselves
    ''' through Add.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads every report, archived or not, newest first, but only when GetData is True; with
    ''' GetData False only Vessel is stored and the list stays empty.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, GetData As Boolean)
        Vessel = relVessel
        If GetData Then
            ' An empty connection string means there is no database to read, so the constructor
            ' returns with an empty list and shows no message.
            If Vessel.DatabaseConnectionString = "" Then Exit Sub
            ' The connection is opened only inside the Try below, so a failure while opening or
            ' reading ends in the Catch rather than propagating to the caller.
            Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)
            Dim Command As SqlCommand
            Dim TreeSQL As String
            Dim TreeReader As SqlDataReader

            ' No WHERE clause, so archived and live reports alike are loaded, ordered newest first
            ' by MAR_DateTime.
            TreeSQL = "SELECT * FROM MALogReports ORDER BY MAR_DateTime DESC"
            Command = New SqlCommand(TreeSQL, sqlConnection1)
            Try
                sqlConnection1.Open()
                ' ExecuteReader returns a forward-only reader, so items are appended in exactly
                ' the ORDER BY sequence and the list ends newest first.
                TreeReader = Command.ExecuteReader()
                While TreeReader.Read()
                    ' The loop's local myReport hides the class field of the same name; each row
                    ' gets its own new item tied to relVessel.
                    Dim myReport As New clsMALogReportItem(relVessel)
                    ' Text columns go through ToString, which turns a database NULL into an empty
                    ' string. The CBool, CDate, CInt and CSng conversions below have no such
                    ' fallback, so a NULL in one of those columns throws, and the Catch leaves
                    ' only the earlier rows in the list.
                    myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                    myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                    myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                    myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                    myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                    myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                    ' CDate accepts the DateTime value the reader returns for the column; this
                    ' value is also the sort key of the query.
                    myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                    myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                    myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                    myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                    myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                    myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                    myReport.Details = TreeReader("MAR_Details").ToString
                    myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                    ' The Ghost property starts out equal to the loaded AdvancedReport, so the
                    ' item holds the stored value separately from the one that later edits may
                    ' change.
                    myReport.AdvancedReportGhost = myReport.AdvancedReport
                    ' RunHours and WorkOrderPercent go through CInt, so the column value must
                    ' convert to Integer; a NULL or non-numeric value throws rather than becoming
                    ' zero.
                    myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                    myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                    myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                    myReport.APNCode = TreeReader("MAR_APNCode").ToString
                    ' CSng converts whatever numeric type the column holds to Single, so the item
                    ' stores the value at Single precision.
                    myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                    myReport.APNResult = TreeReader("MAR_APNResult").ToString
                    myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                    myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                    ' As with AdvancedReport, the Ghost copy keeps the file name exactly as it was
                    ' read from the database.
                    myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                    myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                    myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                    myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                    ' Add raises ListChanged on the BindingList, so a bound grid shows each row as
                    ' it is appended.
                    Me.Add(myReport)
                End While
                ' The reader is closed before its connection; both are closed by hand because
                ' neither is wrapped in a Using block.
                TreeReader.Close()
                sqlConnection1.Close()
            Catch ex As Exception
                ' The Catch closes the connection and reports the error instead of rethrowing it,
                ' so the caller always gets an object back, possibly filled only in part.
                sqlConnection1.Close()
                ' Each constructor puts its own suffix in the caption, so the message shows which
                ' query failed; the eleven-argument constructor uses _New_8 for both its device
                ' lookups and its main query.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads only archived reports, newest first, using the same row mapping as the other
    ''' constructors; the Boolean comes first here, so this signature differs from the one that
    ''' takes the vessel first.
    ''' </summary>
    Public Sub New(ByVal ArchiveOnly As Boolean, ByRef relVessel As clsVessel)
        Vessel = relVessel
        ' As elsewhere, a missing connection string ends the constructor early with an empty list.
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        Dim sqlConnection1 As New SqlConnection(Vessel.DatabaseConnectionString)
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader

        ' The bit column is compared with the string 'True', which SQL Server converts implicitly
        ' to 1, so only archived rows match.
        TreeSQL = "SELECT * FROM MALogReports WHERE MAR_IsArchive='True' ORDER BY MAR_DateTime DESC"
        Command = New SqlCommand(TreeSQL, sqlConnection1)
        Try
            sqlConnection1.Open()
            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()
                ' Items are tied to the Vessel field, which was just set from relVessel, so they
                ' reference the same vessel object.
                Dim myReport As New clsMALogReportItem(Vessel)
                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                ' Rows are appended in the query's newest-first order.
                Me.Add(myReport)
            End While
            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            ' A conversion failure on any row stops the read at that row; items already added stay
            ' in the list.
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_3", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads pending reports that the given confirm position may confirm. Only rows whose
    ''' ReportSource is 'Planned job' are considered. For each of those rows the job is loaded to
    ''' read its ConfirmPosition, and the row is kept when that position equals UserConfirmPosition
    ''' or when UserConfirmPosition is empty.
    ''' </summary>
    Public Sub New(ByVal UserConfirmPosition As String, ByRef relVessel As clsVessel)
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader
        ' One clsMAJob instance is created before the connection string check and is reloaded for
        ' each planned-job row, so its ConfirmPosition always reflects the job of the current row.
        Dim MyJob As New clsMAJob(relVessel.DatabaseConnectionString, relVessel.VesselsConnectionString, True, True)

        ' Vessel is assigned after MyJob has been built from relVessel's connection strings.
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        'czy moze potwierdzac musi byc w positionslist Vesrgaszyp.mdf musi byc wpis danego stanowiska czyli kapirtan porczmistrz niezaleznie z ktorego systemu bo nie czyta tego z planned job
        TreeSQL = "SELECT * FROM MALogReports WHERE MAR_IsConfirmRequired='True' AND MAR_LogConfirmName='' AND MAR_IsReportCompleted='False' AND MAR_IsArchive='False' ORDER BY MAR_DateTime DESC"
        ' The query keeps rows that need confirmation, have an empty MAR_LogConfirmName, are not
        ' completed and are not archived; a confirm name that is NULL rather than empty does not
        ' satisfy ='' and is left out.
        Command = New SqlCommand(TreeSQL, sqlConnection1)

        Try
            sqlConnection1.Open()
            TreeReader = Command.ExecuteReader()
            ' The result is newest first, and one job lookup is made per planned-job row, so the
            ' run time grows with the number of pending planned-job reports.
            While TreeReader.Read()

                ' Rows from any other report source are skipped entirely, whatever position the
                ' caller gives.
                If TreeReader("MAR_ReportSource").ToString = "Planned job" Then
                    MyJob.LoadByNumber(TreeReader("MAR_JobNumber").ToString, True) 'podmiana na SP Tree table nizej inaczej lentamente lataloby

                    ' Example: with UserConfirmPosition 'Chief Engineer', a row whose job has
                    ' ConfirmPosition 'Chief Engineer' is added here, and one whose job has
                    ' 'Master' falls to the Else branch.
                    If MyJob.ConfirmPosition = UserConfirmPosition Then
                        'nie wiem o co chodzi z tym Mself.LogConfirmPosition=UserConfirmPosition or ConfirmPosition='') Maj 2019
                        Dim myReport As New clsMALogReportItem(relVessel)
                        ' Same column mapping as in the other constructors, so this item matches
                        ' items loaded elsewhere field for field.
                        myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                        myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                        myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                        myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                        myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                        myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                        myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                        myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                        myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                        myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                        myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                        myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                        myReport.Details = TreeReader("MAR_Details").ToString
                        myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                        myReport.AdvancedReportGhost = myReport.AdvancedReport
                        myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                        myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                        myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                        myReport.APNCode = TreeReader("MAR_APNCode").ToString
                        myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                        myReport.APNResult = TreeReader("MAR_APNResult").ToString
                        myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                        myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                        myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                        myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                        myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                        myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                        Me.Add(myReport)
                    Else
                        ' An empty UserConfirmPosition admits the rows the matching branch
                        ' rejected. Rows whose job has an empty ConfirmPosition already matched
                        ' it, so an empty position ends up admitting every pending planned-job
                        ' row.
                        If UserConfirmPosition = "" Then
                            'jesli system to pozwol userowi potwierdzac choc stanowisko moze byc puste wiem bezsens ale srednio mi sie chce myslec caly czas dlatego to sys ktory zdecyduje czy user zalogowany moze potwierdzac raporty z niezdefiniowanym stan w joblists
                            Dim myReport As New clsMALogReportItem(relVessel)
                            ' Identical mapping to the matching branch; the two blocks differ only
                            ' in which condition let the row in.
                            myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                            myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                            myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                            myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                            myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                            myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                            myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                            myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                            myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                            myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                            myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                            myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                            myReport.Details = TreeReader("MAR_Details").ToString
                            myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                            myReport.AdvancedReportGhost = myReport.AdvancedReport
                            myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                            myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                            myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                            myReport.APNCode = TreeReader("MAR_APNCode").ToString
                            myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                            myReport.APNResult = TreeReader("MAR_APNResult").ToString
                            myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                            myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                            myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                            myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                            myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                            myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                            Me.Add(myReport)
                        End If
                    End If
                End If
            End While
            ' Closing the reader ends the row loop's use of the connection before the connection
            ' itself is closed.
            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            ' On failure, reports accepted before the error stay in the list.
            sqlConnection1.Close()
            ' The caption suffix _New_4 identifies this confirmation query in the error message.
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_4", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every report, archived included, whose MAR_JobNumber equals any entry of relJobsList,
    ''' grouped by job number and newest first within each job. An empty list returns at once with
    ''' nothing loaded, before the connection string is even checked.
    ''' </summary>
    Public Sub New(ByVal relJobsList As ArrayList, ByRef relVessel As clsVessel)
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader

        Dim SelectString As String
        Dim SelectSQL As String = "SELECT * FROM MALogReports"
        Dim CriteriaString As String = ""

        ' IsCriteria records whether a WHERE has been written yet, so the next condition knows
        ' whether to start with WHERE or AND.
        Dim IsCriteria As Boolean = False

        SelectString = ""
        TreeSQL = SelectSQL
        ' Count is used as a Boolean here: any non-zero count counts as True.
        If relJobsList.Count Then
            If relVessel.DatabaseConnectionString = "" Then
                Exit Sub
            End If
            ' The outer check already guarantees a non-empty list, and IsCriteria is still False
            ' at this point, so the group always opens with ' WHERE ('.
            If relJobsList.Count Then
                Dim Pierwszy As Boolean = True
                If IsCriteria = False Then
                    CriteriaString = " WHERE ("
                    IsCriteria = True
                Else
                    CriteriaString = " AND ("
                End If
                ' Builds one numbered placeholder per job. Example: two jobs give ' WHERE
                ' (MAR_JobNumber=@JobNumber0 OR MAR_JobNumber=@JobNumber1)'.
                For I As Integer = 0 To relJobsList.Count - 1
                    If Pierwszy = True Then
                        CriteriaString = CriteriaString & "MAR_JobNumber=@JobNumber" & I.ToString
                        Pierwszy = False
                    Else
                        CriteriaString = CriteriaString & " OR MAR_JobNumber=@JobNumber" & I.ToString
                    End If
                Next I
                ' The parentheses keep the OR chain together as a single condition.
                CriteriaString = CriteriaString & ")"
            End If
            ' Sorting by job number first keeps all reports of one job next to each other, with
            ' the newest first within each job.
            SelectString = SelectSQL & CriteriaString & " ORDER BY MAR_JobNumber ASC, MAR_DateTime DESC"
            Dim ConString As String = relVessel.DatabaseConnectionString
            Dim MyConnection As New SqlConnection(ConString)
            Command = New SqlCommand(SelectString, MyConnection)
            ' Parameter names must match the placeholders built above index for index. Each value
            ' is the list entry's ToString, so entries that are not strings are compared by their
            ' text form.
            For I As Integer = 0 To relJobsList.Count - 1
                Command.Parameters.AddWithValue("@JobNumber" & I.ToString, relJobsList(I).ToString)
            Next I
            Try
                MyConnection.Open()
                ' The reader is opened on MyConnection, which is created here; the sqlConnection1
                ' variable declared at the top is not used in this constructor.
                TreeReader = Command.ExecuteReader()
                While TreeReader.Read()

                    Dim myReport As New clsMALogReportItem(relVessel)
                    myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                    myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                    myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                    myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                    myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                    myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                    myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                    myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                    myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                    myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                    myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                    myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                    myReport.Details = TreeReader("MAR_Details").ToString
                    myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                    myReport.AdvancedReportGhost = myReport.AdvancedReport
                    myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                    myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                    myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                    myReport.APNCode = TreeReader("MAR_APNCode").ToString
                    myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                    myReport.APNResult = TreeReader("MAR_APNResult").ToString
                    myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                    myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                    myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                    myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                    myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                    myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                    ' Items are appended in job order, so a grid bound without its own sort shows
                    ' them grouped by job.
                    Me.Add(myReport)
                End While
                TreeReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                ' The Catch closes MyConnection and shows the message; rows read before the error
                ' remain.
                MyConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_5", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads at most one report per listed job and leaves out archived rows. With NotPassedOnly
    ''' False, it keeps the first row of each job, newest first, for which the item's IsLastReport
    ''' returns True. With NotPassedOnly True, the query keeps only 'Not passed' rows, and the
    ''' newest accepted row of each job is kept.
    ''' </summary>
    Public Sub New(ByVal relJobsList As ArrayList, ByVal LastReport As Boolean, ByVal NotPassedOnly As Boolean, ByRef relVessel As clsVessel)
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader

        Dim SelectString As String
        Dim SelectSQL As String = "SELECT * FROM MALogReports"
        Dim CriteriaString As String = ""
        Dim BooleanString As String = ""

        Dim IsCriteria As Boolean = False

        SelectString = ""
        TreeSQL = SelectSQL
        ' As in the job-list constructor, an empty job list loads nothing and skips the connection
        ' string check.
        If relJobsList.Count Then
            If relVessel.DatabaseConnectionString = "" Then
                Exit Sub
            End If
            If relJobsList.Count Then
                Dim Pierwszy As Boolean = True
                If IsCriteria = False Then
                    CriteriaString = " WHERE ("
                    IsCriteria = True
                Else
                    CriteriaString = " AND ("
                End If
                ' IsCriteria was set to True just above, so this test always takes the Else
                ' branch, and the result filter, when requested, is joined with AND after the job
                ' group.
                If IsCriteria = False Then
                    If NotPassedOnly = True Then BooleanString = " WHERE MAR_APNResult='Not passed'"
                    IsCriteria = True
                Else
                    If NotPassedOnly = True Then BooleanString = " AND MAR_APNResult='Not passed'"
                End If
                ' Placeholders are numbered from zero in list order; the parameter loop below uses
                ' the same numbering.
                For I As Integer = 0 To relJobsList.Count - 1
                    If Pierwszy = True Then
                        CriteriaString = CriteriaString & "MAR_JobNumber=@JobNumber" & I.ToString
                        Pierwszy = False
                    Else
                        CriteriaString = CriteriaString & " OR MAR_JobNumber=@JobNumber" & I.ToString
                    End If
                Next I
                CriteriaString = CriteriaString & ")"
            End If
            ' Example with one job and NotPassedOnly True: SELECT * FROM MALogReports WHERE
            ' (MAR_JobNumber=@JobNumber0) AND MAR_APNResult='Not passed' AND MAR_IsArchive='False'
            ' ORDER BY MAR_JobNumber ASC, MAR_DateTime DESC. The leading AND of the archive filter
            ' relies on the job group having opened the WHERE, which the non-empty list
            ' guarantees.
            SelectString = SelectSQL & CriteriaString & BooleanString & " AND MAR_IsArchive='False' ORDER BY MAR_JobNumber ASC, MAR_DateTime DESC"
            Dim ConString As String = relVessel.DatabaseConnectionString
            Dim MyConnection As New SqlConnection(ConString)
            Command = New SqlCommand(SelectString, MyConnection)
            For I As Integer = 0 To relJobsList.Count - 1
                Command.Parameters.AddWithValue("@JobNumber" & I.ToString, relJobsList(I).ToString)
            Next I
            Try
                ' LastReportNo holds the job number of the last accepted report. Because it starts
                ' empty, the first row is never skipped unless its own job number is empty.
                Dim LastReportNo As String = ""
                MyConnection.Open()
                TreeReader = Command.ExecuteReader()
                While TreeReader.Read()
                    ' Rows arrive sorted by job number, so comparing with the last accepted job
                    ' number is enough to skip the rest of a job once one of its reports is in the
                    ' list. Example: rows J1, J1, J2 - the first J1 row that passes the checks
                    ' below is kept, any later J1 rows are skipped, and J2 is judged afresh.
                    If TreeReader("MAR_JobNumber").ToString = LastReportNo Then
                    Else
                        ' The item is fully mapped before the decision below, because IsLastReport
                        ' is a method of the item itself.
                        Dim myReport As New clsMALogReportItem(relVessel)
                        myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                        myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                        myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                        myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                        myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                        myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                        myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                        myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                        myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                        myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                        myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                        myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                        myReport.Details = TreeReader("MAR_Details").ToString
                        myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                        myReport.AdvancedReportGhost = myReport.AdvancedReport
                        myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                        myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                        myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                        myReport.APNCode = TreeReader("MAR_APNCode").ToString
                        myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                        myReport.APNResult = TreeReader("MAR_APNResult").ToString
                        myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                        myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                        myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                        myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                        myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                        myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                        If NotPassedOnly = False Then 'wszystkie rekordy
                            ' The choice rests entirely on clsMALogReportItem.IsLastReport. When
                            ' it returns False, LastReportNo is not advanced, so the next, older
                            ' row of the same job is tried.
                            If myReport.IsLastReport() = True Then 'wybiera tylko ostatni raport danego joba
                                Me.Add(myReport)
                                LastReportNo = TreeReader("MAR_JobNumber").ToString()
                            End If
                        Else 'nie przeszedl
                            ' Rows reaching here were already filtered by the same value in SQL;
                            ' this check compares the loaded text again before the row is kept.
                            If myReport.APNResult = "Not passed" Then
                                Me.Add(myReport)
                                ' Advancing LastReportNo only on acceptance means the skip applies
                                ' to the rest of this job's rows, not to rows that were rejected.
                                LastReportNo = TreeReader("MAR_JobNumber").ToString()
                            End If
                        End If

                    End If
                End While
                ' After the loop the list holds at most one item per job number.
                TreeReader.Close()
                MyConnection.Close()
            Catch ex As Exception
                MyConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_6", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads reports by one named filter, or by every supplied criterion when FilterName is
    ''' 'AllCriteria'. Each single-filter case starts with IsCriteria False, so it always takes its
    ''' WHERE branch, and its AND branches are reachable only inside the AllCriteria chain. DateFrom
    ''' and DateTo are used only by the Date and AllCriteria cases, since the others never mention
    ''' those parameters.
    ''' </summary>
    Public Sub New(ByVal FilterName As String, ByVal JobNumber As String, ByVal CriticalEquipment As Boolean, ByVal ComponentNumber As String, ByVal Position As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal AutomationResultsList As ArrayList, ByVal UsersList As ArrayList, ByRef relVessel As clsVessel)
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader

        Dim SelectString As String
        Dim SelectSQL As String = "SELECT * FROM MALogReports"
        Dim JobNumberCriteriaString As String = ""
        Dim CriticalEquipmentCriteriaString As String = ""
        Dim ComponentNumberCriteriaString As String = ""
        Dim PositionCriteriaString As String = ""
        Dim DateCriteriaString As String = ""
        Dim AutomationResultsCriteria As String = ""
        Dim UsersCriteria As String = ""
        Dim IsCriteria As Boolean = False
        SelectString = ""

        '===============================
        ' Wybór filtrów
        '-------------------------------
        If relVessel.DatabaseConnectionString = "" Then Exit Sub

        ' The filter name is compared with the literal case labels; a name that matches no label
        ' adds no condition.
        Select Case FilterName
            Case "Job"
                TreeSQL = SelectSQL
                ' An empty JobNumber adds no condition, so the Job filter then returns all
                ' reports.
                If JobNumber <> "" Then
                    If IsCriteria = False Then
                        ' LIKE with the value wrapped in % on both sides, as set where the
                        ' parameter is added, matches the text anywhere in the job number.
                        ' Example: '12' matches 'J12', '120' and 'A-012'. A % or _ typed by the
                        ' user acts as a wildcard.
                        JobNumberCriteriaString = " WHERE MAR_JobNumber LIKE @JobNumber"
                        IsCriteria = True
                    Else
                        JobNumberCriteriaString = " AND MAR_JobNumber LIKE @JobNumber"
                    End If
                End If
                SelectString = SelectSQL & JobNumberCriteriaString
            Case "CriticalEquipment"
                TreeSQL = SelectSQL
                ' CriticalEquipment False leaves the string empty, so this filter then returns all
                ' reports rather than only the non-critical ones.
                If IsCriteria = False Then
                    If CriticalEquipment = True Then
                        CriticalEquipmentCriteriaString = " WHERE MAR_IsCriticalEquipment='True'"
                        IsCriteria = True
                    End If
                Else
                    If CriticalEquipment = True Then CriticalEquipmentCriteriaString = " AND MAR_IsCriticalEquipment='True'"
                End If
                SelectString = SelectSQL & CriticalEquipmentCriteriaString
            Case "Component"
                TreeSQL = SelectSQL
                If ComponentNumber <> "" Then
                    If IsCriteria = False Then
                        ' The component number is matched the same way as the job number:
                        ' substring LIKE through a %-wrapped parameter.
                        ComponentNumberCriteriaString = " WHERE MAR_ComponentNumber LIKE @ComponentNumber"
                        IsCriteria = True
                    Else
                        ComponentNumberCriteriaString = " AND MAR_ComponentNumber LIKE @ComponentNumber"
                    End If
                End If
                SelectString = SelectSQL & ComponentNumberCriteriaString
            Case "Date"
                TreeSQL = SelectSQL
                If IsCriteria = False Then
                    ' BETWEEN includes both ends, so a report stamped exactly at DateTo is
                    ' included; if DateTo carries a midnight time, reports later that day fall
                    ' outside the range.
                    DateCriteriaString = " WHERE MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                    IsCriteria = True
                Else
                    DateCriteriaString = " AND MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                End If
                SelectString = SelectSQL & DateCriteriaString
            Case "Automation"
                ' Builds an OR group over the result values with placeholders @APNResult0,
                ' @APNResult1 and so on; an empty list adds no condition and returns all reports.
                If AutomationResultsList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        AutomationResultsCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To AutomationResultsList.Count - 1
                        If Pierwszy = True Then
                            AutomationResultsCriteria = AutomationResultsCriteria & "MAR_APNResult=@APNResult" & I.ToString
                            Pierwszy = False
                        Else
                            AutomationResultsCriteria = AutomationResultsCriteria & " OR MAR_APNResult=@APNResult" & I.ToString
                        End If
                    Next I
                    AutomationResultsCriteria = AutomationResultsCriteria & ")"
                End If
                SelectString = SelectSQL & AutomationResultsCriteria
            Case "Users" 'tylko uzytkownika (usera) ktory byl logowny do raportu
                ' Matches MAR_LogUserName exactly against each name in UsersList; confirmer names
                ' are not searched by this filter.
                If UsersList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        UsersCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To UsersList.Count - 1
                        If Pierwszy = True Then
                            UsersCriteria = UsersCriteria & "MAR_LogUserName=@LogUserName" & I.ToString
                            Pierwszy = False
                        Else
                            UsersCriteria = UsersCriteria & " OR MAR_LogUserName=@LogUserName" & I.ToString
                        End If
                    Next I
                    UsersCriteria = UsersCriteria & ")"
                End If
                SelectString = SelectSQL & UsersCriteria
            Case "Position"
                TreeSQL = SelectSQL
                ' Position uses equality, not LIKE, so the text must match the stored log-user
                ' position exactly; an empty Position adds no condition.
                If Position <> "" Then
                    If IsCriteria = False Then
                        PositionCriteriaString = " WHERE MAR_LogUserPosition=@LogUserPosition"
                        IsCriteria = True
                    Else
                        PositionCriteriaString = " AND MAR_LogUserPosition=@LogUserPosition"
                    End If
                End If
                SelectString = SelectSQL & PositionCriteriaString
            Case "AllCriteria"
                ' In AllCriteria every block runs in turn: job, critical equipment, component,
                ' date, automation results, users, position. The first block that contributes
                ' opens with WHERE and sets IsCriteria, and later blocks start with AND. The date
                ' block always contributes, so every block after it begins with AND.
                TreeSQL = SelectSQL
                'JOB
                If JobNumber <> "" Then
                    If IsCriteria = False Then
                        JobNumberCriteriaString = " WHERE MAR_JobNumber LIKE @JobNumber"
                        IsCriteria = True
                    Else
                        JobNumberCriteriaString = " AND MAR_JobNumber LIKE @JobNumber"
                    End If
                End If
                'CriticalEquipment
                If IsCriteria = False Then
                    If CriticalEquipment = True Then
                        CriticalEquipmentCriteriaString = " WHERE MAR_IsCriticalEquipment='True'"
                        IsCriteria = True
                    End If
                Else
                    If CriticalEquipment = True Then CriticalEquipmentCriteriaString = " AND MAR_IsCriticalEquipment='True'"
                End If
                'Component
                If ComponentNumber <> "" Then
                    If IsCriteria = False Then
                        ComponentNumberCriteriaString = " WHERE MAR_ComponentNumber LIKE @ComponentNumber"
                        IsCriteria = True
                    Else
                        ComponentNumberCriteriaString = " AND MAR_ComponentNumber LIKE @ComponentNumber"
                    End If
                End If
                'Date
                If IsCriteria = False Then
                    DateCriteriaString = " WHERE MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                    IsCriteria = True
                Else
                    DateCriteriaString = " AND MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                End If
                'AutomationResults
                If AutomationResultsList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        AutomationResultsCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        AutomationResultsCriteria = " AND ("
                    End If
                    For I As Integer = 0 To AutomationResultsList.Count - 1
                        If Pierwszy = True Then
                            AutomationResultsCriteria = AutomationResultsCriteria & "MAR_APNResult=@APNResult" & I.ToString
                            Pierwszy = False
                        Else
                            AutomationResultsCriteria = AutomationResultsCriteria & " OR MAR_APNResult=@APNResult" & I.ToString
                        End If
                    Next I
                    AutomationResultsCriteria = AutomationResultsCriteria & ")"
                End If
                If UsersList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        UsersCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To UsersList.Count - 1
                        If Pierwszy = True Then
                            UsersCriteria = UsersCriteria & "MAR_LogUserName=@LogUserName" & I.ToString
                            Pierwszy = False
                        Else
                            UsersCriteria = UsersCriteria & " OR MAR_LogUserName=@LogUserName" & I.ToString
                        End If
                    Next I
                    UsersCriteria = UsersCriteria & ")"
                End If
                'Position
                If Position <> "" Then
                    If IsCriteria = False Then
                        PositionCriteriaString = " WHERE MAR_LogUserPosition=@LogUserPosition"
                        IsCriteria = True
                    Else
                        PositionCriteriaString = " AND MAR_LogUserPosition=@LogUserPosition"
                    End If
                End If
                ' Example: JobNumber '12', CriticalEquipment False, empty ComponentNumber and
                ' Position, one automation result and no users give SELECT * FROM MALogReports
                ' WHERE MAR_JobNumber LIKE @JobNumber AND MAR_DateTime BETWEEN @DateFrom AND
                ' @DateTo AND (MAR_APNResult=@APNResult0), before the ORDER BY is added.
                SelectString = SelectSQL & JobNumberCriteriaString & CriticalEquipmentCriteriaString & ComponentNumberCriteriaString & DateCriteriaString & AutomationResultsCriteria & UsersCriteria & PositionCriteriaString
            Case Else
        End Select
        ' Every filter shares the same ordering, newest first.
        SelectString = SelectString & " ORDER BY MAR_DateTime DESC"
        Dim ConString As String = relVessel.DatabaseConnectionString
        Dim MyConnection As New SqlConnection(ConString)
        Command = New SqlCommand(SelectString, MyConnection)
        ' The fixed parameters are added whatever the filter, and ones the command text does not
        ' mention are not referenced by the query. The % wrapping here is what turns the LIKE
        ' clauses on job and component numbers into substring matches.
        Command.Parameters.AddWithValue("@JobNumber", "%" & JobNumber & "%")
        Command.Parameters.AddWithValue("@ComponentNumber", "%" & ComponentNumber & "%")
        Command.Parameters.AddWithValue("@DateFrom", DateFrom)
        Command.Parameters.AddWithValue("@DateTo", DateTo)
        Command.Parameters.AddWithValue("@LogUserPosition", Position)
        ' Indexed parameters are added in the same order the placeholders were numbered, so
        ' @APNResult0 carries AutomationResultsList(0) and @LogUserName0 carries UsersList(0).
        For I As Integer = 0 To AutomationResultsList.Count - 1
            Command.Parameters.AddWithValue("@APNResult" & I.ToString, AutomationResultsList(I).ToString)
        Next I
        For I As Integer = 0 To UsersList.Count - 1
            Command.Parameters.AddWithValue("@LogUserName" & I.ToString(), UsersList(I).ToString())
        Next I
        '===============================
        Try
            MyConnection.Open()
            TreeReader = Command.ExecuteReader()
            ' Each matching row becomes one item, mapped exactly as in the other constructors.
            While TreeReader.Read()
                Dim myReport As New clsMALogReportItem(relVessel)
                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                Me.Add(myReport)
            End While
            TreeReader.Close()
            MyConnection.Close()
        Catch ex As Exception
            ' A failed query shows its message under _New_7 and leaves any rows already read in
            ' the list.
            MyConnection.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_7", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same filter scheme as the constructor above, plus a Device filter. That filter
    ''' first looks up in MAComponents the component numbers whose MAC_DeviceTitle equals Device,
    ''' then matches MAR_ComponentNumber against any of them. SelectSQL ends with a space here,
    ''' which only doubles the space before WHERE.
    ''' </summary>
    Public Sub New(ByVal FilterName As String, ByVal JobNumber As String, ByVal CriticalEquipment As Boolean, ByVal ComponentNumber As String, ByVal Position As String, ByVal Device As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal AutomationResultsList As ArrayList, ByVal UsersList As ArrayList, ByRef relVessel As clsVessel)
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader

        Dim SelectString As String
        Dim SelectSQL As String = "SELECT * FROM MALogReports "
        Dim JobNumberCriteriaString As String = ""
        Dim CriticalEquipmentCriteriaString As String = ""
        Dim ComponentNumberCriteriaString As String = ""
        Dim PositionCriteriaString As String = ""
        Dim DeviceCriteriaString As String = ""
        Dim DateCriteriaString As String = ""
        Dim AutomationResultsCriteria As String = ""
        Dim UsersCriteria As String = ""
        Dim IsCriteria As Boolean = False
        ' Holds the distinct component numbers for the Device filter, keyed by the number itself.
        ' Because a SortedList keeps its entries in key order, that order fixes the numbering of
        ' the @ComponentNo placeholders and their values.
        Dim ComponentNumbers As New SortedList(Of String, String)

        SelectString = ""

        '===============================
        ' Wybór filtrów
        '-------------------------------

        If relVessel.DatabaseConnectionString = "" Then Exit Sub

        Select Case FilterName
            Case "Job"
                TreeSQL = SelectSQL
                If JobNumber <> "" Then
                    If IsCriteria = False Then
                        JobNumberCriteriaString = " WHERE MAR_JobNumber LIKE @JobNumber"
                        IsCriteria = True
                    Else
                        JobNumberCriteriaString = " AND MAR_JobNumber LIKE @JobNumber"
                    End If
                End If
                SelectString = SelectSQL & JobNumberCriteriaString
            Case "CriticalEquipment"
                TreeSQL = SelectSQL
                If IsCriteria = False Then
                    If CriticalEquipment = True Then
                        CriticalEquipmentCriteriaString = " WHERE MAR_IsCriticalEquipment='True'"
                        IsCriteria = True
                    End If
                Else
                    If CriticalEquipment = True Then CriticalEquipmentCriteriaString = " AND MAR_IsCriticalEquipment='True'"
                End If
                SelectString = SelectSQL & CriticalEquipmentCriteriaString
            Case "Component"
                TreeSQL = SelectSQL
                If ComponentNumber <> "" Then
                    If IsCriteria = False Then
                        ComponentNumberCriteriaString = " WHERE MAR_ComponentNumber LIKE @ComponentNumber"
                        IsCriteria = True
                    Else
                        ComponentNumberCriteriaString = " AND MAR_ComponentNumber LIKE @ComponentNumber"
                    End If
                End If
                SelectString = SelectSQL & ComponentNumberCriteriaString
            Case "Date"
                TreeSQL = SelectSQL
                If IsCriteria = False Then
                    DateCriteriaString = " WHERE MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                    IsCriteria = True
                Else
                    DateCriteriaString = " AND MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                End If
                SelectString = SelectSQL & DateCriteriaString
            Case "Automation"
                If AutomationResultsList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        AutomationResultsCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To AutomationResultsList.Count - 1
                        If Pierwszy = True Then
                            AutomationResultsCriteria = AutomationResultsCriteria & "MAR_APNResult=@APNResult" & I.ToString
                            Pierwszy = False
                        Else
                            AutomationResultsCriteria = AutomationResultsCriteria & " OR MAR_APNResult=@APNResult" & I.ToString
                        End If
                    Next I
                    AutomationResultsCriteria = AutomationResultsCriteria & ")"
                End If
                SelectString = SelectSQL & AutomationResultsCriteria
            Case "Users"
                If UsersList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        UsersCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To UsersList.Count - 1
                        If Pierwszy = True Then
                            UsersCriteria = UsersCriteria & "MAR_LogUserName=@LogUserName" & I.ToString
                            Pierwszy = False
                        Else
                            UsersCriteria = UsersCriteria & " OR MAR_LogUserName=@LogUserName" & I.ToString
                        End If
                    Next I
                    UsersCriteria = UsersCriteria & ")"
                End If
                SelectString = SelectSQL & UsersCriteria
            Case "Position"
                TreeSQL = SelectSQL
                If Position <> "" Then
                    If IsCriteria = False Then
                        PositionCriteriaString = " WHERE MAR_LogUserPosition=@LogUserPosition"
                        IsCriteria = True
                    Else
                        PositionCriteriaString = " AND MAR_LogUserPosition=@LogUserPosition"
                    End If
                End If
                SelectString = SelectSQL & PositionCriteriaString
            Case "Device"
                ' An empty Device skips the lookup and adds no condition.
                If Device <> "" Then
                    Dim ConString As String = relVessel.DatabaseConnectionString
                    Dim MyConnection As New SqlConnection(ConString)
                    Dim TreeCommand As String = "Select MAC_ComponentNumber FROM MAComponents WHERE MAC_DeviceTitle=@Device"
                    Dim MyCommand As New SqlCommand(TreeCommand, MyConnection)
                    MyCommand.Parameters.AddWithValue("@Device", Device)
                    ' The lookup opens its own connection and closes it before the main query's
                    ' connection is created, so the two are never open together.
                    Try
                        MyConnection.Open()
                        Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                        While MyReader.Read
                            ' A component number returned twice is stored only once.
                            If Not MyReader("MAC_ComponentNumber") Is System.DBNull.Value AndAlso Not ComponentNumbers.ContainsKey(MyReader("MAC_ComponentNumber").ToString) Then ComponentNumbers.Add(MyReader("MAC_ComponentNumber").ToString, MyReader("MAC_ComponentNumber").ToString)
                        End While
                        MyReader.Close
                        MyConnection.Close
                    Catch ex As Exception
                        ' A failed device lookup shows a message and loads no reports.
                        MyConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_8", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    Dim F1 As Boolean = True
                    ' If the device matches no component, DeviceCriteriaString stays empty and the
                    ' Device filter adds no condition, so all reports are returned.
                    If ComponentNumbers.Count Then
                        If IsCriteria = False Then
                            DeviceCriteriaString = " WHERE ("
                            ' Example: two components give ' WHERE
                            ' (MAR_ComponentNumber=@ComponentNo0 OR
                            ' MAR_ComponentNumber=@ComponentNo1)'; unlike the Component filter,
                            ' each number is matched exactly.
                            For I As Integer = 0 To ComponentNumbers.Count - 1
                                If F1 = True Then
                                    DeviceCriteriaString = DeviceCriteriaString & "MAR_ComponentNumber=@ComponentNo" & I.ToString
                                    F1 = False
                                Else
                                    DeviceCriteriaString = DeviceCriteriaString & " OR MAR_ComponentNumber=@ComponentNo" & I.ToString
                                End If
                            Next I
                            DeviceCriteriaString = DeviceCriteriaString & ")"
                            IsCriteria = True
                        Else
                            DeviceCriteriaString = " AND ("
                            For I As Integer = 0 To ComponentNumbers.Count - 1
                                If F1 = True Then
                                    DeviceCriteriaString = DeviceCriteriaString & "MAR_ComponentNumber=@ComponentNo" & I.ToString
                                    F1 = False
                                Else
                                    DeviceCriteriaString = DeviceCriteriaString & " OR MAR_ComponentNumber=@ComponentNo" & I.ToString
                                End If
                            Next I
                            DeviceCriteriaString = DeviceCriteriaString & ")"
                        End If
                    End If
                End If
                SelectString = SelectSQL & DeviceCriteriaString
            Case "AllCriteria"
                ' Same chain as in the constructor above, with the device block last; because the
                ' date block always contributes, the device group here always joins with AND.
                TreeSQL = SelectSQL
                'JOB
                If JobNumber <> "" Then
                    If IsCriteria = False Then
                        JobNumberCriteriaString = " WHERE MAR_JobNumber LIKE @JobNumber"
                        IsCriteria = True
                    Else
                        JobNumberCriteriaString = " AND MAR_JobNumber LIKE @JobNumber"
                    End If
                End If
                'CriticalEquipment
                If IsCriteria = False Then
                    If CriticalEquipment = True Then
                        CriticalEquipmentCriteriaString = " WHERE MAR_IsCriticalEquipment='True'"
                        IsCriteria = True
                    End If
                Else
                    If CriticalEquipment = True Then CriticalEquipmentCriteriaString = " AND MAR_IsCriticalEquipment='True'"
                End If
                'Component
                If ComponentNumber <> "" Then
                    If IsCriteria = False Then
                        ComponentNumberCriteriaString = " WHERE MAR_ComponentNumber LIKE @ComponentNumber"
                        IsCriteria = True
                    Else
                        ComponentNumberCriteriaString = " AND MAR_ComponentNumber LIKE @ComponentNumber"
                    End If
                End If
                'Date
                If IsCriteria = False Then
                    DateCriteriaString = " WHERE MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                    IsCriteria = True
                Else
                    DateCriteriaString = " AND MAR_DateTime BETWEEN @DateFrom AND @DateTo"
                End If
                'AutomationResults
                If AutomationResultsList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        AutomationResultsCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        AutomationResultsCriteria = " AND ("
                    End If
                    For I As Integer = 0 To AutomationResultsList.Count - 1
                        If Pierwszy = True Then
                            AutomationResultsCriteria = AutomationResultsCriteria & "MAR_APNResult=@APNResult" & I.ToString
                            Pierwszy = False
                        Else
                            AutomationResultsCriteria = AutomationResultsCriteria & " OR MAR_APNResult=@APNResult" & I.ToString
                        End If
                    Next I
                    AutomationResultsCriteria = AutomationResultsCriteria & ")"
                End If
                If UsersList.Count Then
                    Dim Pierwszy As Boolean = True
                    If IsCriteria = False Then
                        UsersCriteria = " WHERE ("
                        IsCriteria = True
                    Else
                        UsersCriteria = " AND ("
                    End If
                    For I As Integer = 0 To UsersList.Count - 1
                        If Pierwszy = True Then
                            UsersCriteria = UsersCriteria & "MAR_LogUserName=@LogUserName" & I.ToString
                            Pierwszy = False
                        Else
                            UsersCriteria = UsersCriteria & " OR MAR_LogUserName=@LogUserName" & I.ToString
                        End If
                    Next I
                    UsersCriteria = UsersCriteria & ")"
                End If
                If Position <> "" Then
                    If IsCriteria = False Then
                        PositionCriteriaString = " WHERE MAR_LogUserPosition=@LogUserPosition"
                        IsCriteria = True
                    Else
                        PositionCriteriaString = " AND MAR_LogUserPosition=@LogUserPosition"
                    End If
                End If
                ' The device lookup runs while the clauses are still being built, before the main
                ' connection exists, and a failure exits before any report query is made.
                If Device <> "" Then
                    Dim ConString As String = relVessel.DatabaseConnectionString
                    Dim MyConnection As New SqlConnection(ConString)
                    Dim TreeCommand As String = "Select MAC_ComponentNumber FROM MAComponents WHERE MAC_DeviceTitle=@Device"
                    Dim MyCommand As New SqlCommand(TreeCommand, MyConnection)
                    MyCommand.Parameters.AddWithValue("@Device", Device)
                    Try
                        MyConnection.Open()
                        Dim MyReader As SqlDataReader = MyCommand.ExecuteReader
                        While MyReader.Read
                            If Not MyReader("MAC_ComponentNumber") Is System.DBNull.Value AndAlso Not ComponentNumbers.ContainsKey(MyReader("MAC_ComponentNumber").ToString) Then ComponentNumbers.Add(MyReader("MAC_ComponentNumber").ToString, MyReader("MAC_ComponentNumber").ToString)
                        End While
                        MyReader.Close
                        MyConnection.Close
                    Catch ex As Exception
                        MyConnection.Close()
                        DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_8", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' F1 only marks the first placeholder, which gets no leading OR.
                    Dim F1 As Boolean = True
                    If ComponentNumbers.Count Then
                        If IsCriteria = False Then
                            DeviceCriteriaString = " WHERE ("
                            For I As Integer = 0 To ComponentNumbers.Count - 1
                                If F1 = True Then
                                    DeviceCriteriaString = DeviceCriteriaString & "MAR_ComponentNumber=@ComponentNo" & I.ToString
                                    F1 = False
                                Else
                                    DeviceCriteriaString = DeviceCriteriaString & " OR MAR_ComponentNumber=@ComponentNo" & I.ToString
                                End If
                            Next I
                            DeviceCriteriaString = DeviceCriteriaString & ")"
                            IsCriteria = True
                        Else
                            DeviceCriteriaString = " AND ("
                            For I As Integer = 0 To ComponentNumbers.Count - 1
                                If F1 = True Then
                                    DeviceCriteriaString = DeviceCriteriaString & "MAR_ComponentNumber=@ComponentNo" & I.ToString
                                    F1 = False
                                Else
                                    DeviceCriteriaString = DeviceCriteriaString & " OR MAR_ComponentNumber=@ComponentNo" & I.ToString
                                End If
                            Next I
                            DeviceCriteriaString = DeviceCriteriaString & ")"
                        End If
                    End If
                End If

                ' Clauses are concatenated in the same order they were built, so the first
                ' non-empty one is the one that carries WHERE.
                SelectString = SelectSQL & JobNumberCriteriaString & CriticalEquipmentCriteriaString & ComponentNumberCriteriaString & DateCriteriaString & AutomationResultsCriteria & UsersCriteria & PositionCriteriaString & DeviceCriteriaString
            Case Else
        End Select
        SelectString = SelectString & " ORDER BY MAR_DateTime DESC"
        Dim ConString1 As String = relVessel.DatabaseConnectionString
        Dim MyConnection1 As New SqlConnection(ConString1)
        Command = New SqlCommand(SelectString, MyConnection1)
        Command.Parameters.AddWithValue("@JobNumber", "%" & JobNumber & "%")
        Command.Parameters.AddWithValue("@ComponentNumber", "%" & ComponentNumber & "%")
        Command.Parameters.AddWithValue("@DateFrom", DateFrom)
        Command.Parameters.AddWithValue("@DateTo", DateTo)
        Command.Parameters.AddWithValue("@LogUserPosition", Position)
        ' ElementAt walks the SortedList in key order, the same order used to number the
        ' placeholders, so @ComponentNoN receives the Nth number; keys and values are equal, and
        ' only the values are used.
        For iTer As Integer = 0 To ComponentNumbers.Count - 1
            Command.Parameters.AddWithValue("@ComponentNo" & iTer.ToString(), ComponentNumbers.ElementAt(iTer).Value)
        Next iTer
        For I As Integer = 0 To AutomationResultsList.Count - 1
            Command.Parameters.AddWithValue("@APNResult" & I.ToString, AutomationResultsList(I).ToString)
        Next I
        For I As Integer = 0 To UsersList.Count - 1
            Command.Parameters.AddWithValue("@LogUserName" & I.ToString, UsersList(I).ToString)
        Next I
        '===============================
        Try
            ' The main query runs on a second connection, separate from the one used for the
            ' device lookup.
            MyConnection1.Open()
            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()
                Dim myReport As New clsMALogReportItem(relVessel)
                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                Me.Add(myReport)
            End While
            TreeReader.Close()
            MyConnection1.Close()
        Catch ex As Exception
            MyConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_8", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads reports by component, by job, or by both. With WithTree False both values must match
    ''' exactly; with WithTree True the component number matches as a prefix, so a component and
    ''' every number that starts with it are included. When both values are empty, every report is
    ''' loaded.
    ''' </summary>
    Public Sub New(ByVal ComponentNumber As String, ByVal JobNumber As String, ByRef relVessel As clsVessel, WithTree As Boolean)
        'MALogReportsList
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        ' Every combination of inputs sets TreeSQL in one of the branches below, so the empty
        ' starting value is always replaced.
        TreeSQL = ""
        If ComponentNumber = "" And JobNumber = "" Then
            TreeSQL = "SELECT * FROM MALogReports ORDER BY MAR_DateTime DESC"
        End If
        Select Case WithTree
            Case False
                ' When both values are given, the later single-value assignments are skipped; when
                ' only one is given, only its own If matches.
                If ComponentNumber <> "" And JobNumber <> "" Then
                    TreeSQL = "SELECT * FROM MALogReports WHERE MAR_ComponentNumber=@MAR_ComponentNumber AND MAR_JobNumber=@MAR_JobNumber ORDER BY MAR_DateTime DESC"
                Else
                    If ComponentNumber <> "" Then TreeSQL = "SELECT * FROM MALogReports WHERE MAR_ComponentNumber=@MAR_ComponentNumber ORDER BY MAR_DateTime DESC"
                    If JobNumber <> "" Then TreeSQL = "SELECT * FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber ORDER BY MAR_DateTime DESC"
                End If
            Case True
                If ComponentNumber <> "" And JobNumber <> "" Then
                    TreeSQL = "SELECT * FROM MALogReports WHERE MAR_ComponentNumber LIKE @ComponentNumber AND MAR_JobNumber=@MAR_JobNumber ORDER BY MAR_DateTime DESC"
                Else
                    ' Example: ComponentNumber '601' with WithTree True becomes the pattern
                    ' '601%', which matches '601', '601.1' and also '6015'.
                    If ComponentNumber <> "" Then TreeSQL = "SELECT * FROM MALogReports WHERE MAR_ComponentNumber LIKE @ComponentNumber ORDER BY MAR_DateTime DESC"
                    If JobNumber <> "" Then TreeSQL = "SELECT * FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber ORDER BY MAR_DateTime DESC"
                End If
        End Select

        Command = New SqlCommand(TreeSQL, sqlConnection1)
        ' For the component, only the parameter the chosen text uses is added:
        ' @MAR_ComponentNumber for exact matching, or @ComponentNumber with a trailing % for
        ' prefix matching.
        Select Case WithTree
            Case False
                Command.Parameters.AddWithValue("@MAR_ComponentNumber", ComponentNumber)
            Case True
                Command.Parameters.AddWithValue("@ComponentNumber", ComponentNumber & "%")
        End Select

        ' The job parameter is added in every case; command texts that do not mention it ignore
        ' it.
        Command.Parameters.AddWithValue("@MAR_JobNumber", JobNumber)
        Try
            sqlConnection1.Open()

            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()

                Dim myReport As New clsMALogReportItem(relVessel)

                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString

                ' Items come in newest-first order, as every branch orders by MAR_DateTime DESC.
                Me.Add(myReport)
            End While

            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_9", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <remarks>only reports of CatS concern the report list is open</remarks>
    Public Sub New(ByVal ComponentNumber As String, ByRef relVessel As clsVessel, ByVal WithoutSurveyJobs As Boolean)
        ' Leaves out every report whose job number starts with SE, SS or SD; an empty
        ' ComponentNumber loads the remaining reports for all components, otherwise only those of
        ' that exact component.
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim CommandString As String
        Dim TreeReader As SqlDataReader
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        CommandString = ""
        If ComponentNumber = "" Then
            ' NOT LIKE with a trailing % drops job numbers that begin with those two letters; a
            ' NULL job number also drops out, because NOT LIKE on NULL does not evaluate to true.
            CommandString = "SELECT * FROM MALogReports WHERE MAR_JobNumber NOT LIKE 'SE%' AND MAR_JobNumber NOT LIKE 'SS%' AND MAR_JobNumber NOT LIKE 'SD%' ORDER BY MAR_DateTime DESC"
        Else
            CommandString = "SELECT * FROM MALogReports WHERE MAR_ComponentNumber=@MAR_ComponentNumber AND MAR_JobNumber NOT LIKE 'SE%' AND MAR_JobNumber NOT LIKE 'SS%' AND MAR_JobNumber NOT LIKE 'SD%' ORDER BY MAR_DateTime DESC"
        End If
        Command = New SqlCommand(CommandString, sqlConnection1)
        ' The parameter is added in both branches; the text without a component condition never
        ' references it.
        Command.Parameters.AddWithValue("@MAR_ComponentNumber", ComponentNumber)
        Try
            sqlConnection1.Open()

            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()

                Dim myReport As New clsMALogReportItem(relVessel)

                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString

                Me.Add(myReport)
            End While

            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_10", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads reports of one exact job within an inclusive date range, oldest first; all the other
    ''' constructors sort newest first.
    ''' </summary>
    Public Sub New(ByVal JobNumber As String, ByRef relVessel As clsVessel, ByVal DateFrom As Date, ByVal DateTo As Date)  ' ter 'Shell side
        'MALogReportsList
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        ' The ascending order puts the earliest report of the range at index 0.
        TreeSQL = "SELECT * FROM MALogReports WHERE MAR_JobNumber=@MAR_JobNumber AND MAR_DateTime BETWEEN @MAR_DateFrom AND @MAR_DateTo ORDER BY MAR_DateTime ASC"
        Command = New SqlCommand(TreeSQL, sqlConnection1)
        Command.Parameters.AddWithValue("@MAR_JobNumber", JobNumber)
        Command.Parameters.AddWithValue("@MAR_DateFrom", DateFrom)
        Command.Parameters.AddWithValue("@MAR_DateTo", DateTo)
        Try
            sqlConnection1.Open()

            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()

                ' Items are tied to the Vessel field, which holds relVessel here.
                Dim myReport As New clsMALogReportItem(Vessel)

                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString

                Me.Add(myReport)
            End While

            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_11", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every report whose MAR_AdvancedReport is neither empty nor NULL, newest first; NULL
    ''' rows drop out because NULL &lt;&gt; '' does not evaluate to true.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal WithAdvancedReportsOnly As Boolean, ByVal GetData As Boolean)
        'clsMADashboardItem Zebra Heart Beat - WithAdvancedReports=True
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        ' The filter is fixed in the SQL text, so no parameters are needed.
        TreeSQL = "SELECT * FROM MALogReports WHERE MAR_AdvancedReport<>'' ORDER BY MAR_DateTime DESC"
        Command = New SqlCommand(TreeSQL, sqlConnection1)
        Try
            sqlConnection1.Open()

            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()

                Dim myReport As New clsMALogReportItem(Vessel)

                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString

                Me.Add(myReport)
            End While

            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_12", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads reports within an inclusive date range, optionally limited to the log-user positions
    ''' in SelectedPositions; an empty list means any position.
    ''' </summary>
    Public Sub New(ByRef relVessel As clsVessel, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal SelectedPositions As ArrayList) 'ter Positions
        'MALogReportsList
        Dim sqlConnection1 As SqlConnection
        Dim Command As SqlCommand
        Dim TreeSQL As String
        Dim TreeReader As SqlDataReader
        Vessel = relVessel
        If Vessel.DatabaseConnectionString = "" Then Exit Sub
        sqlConnection1 = New SqlConnection(Vessel.DatabaseConnectionString)
        TreeSQL = "SELECT * FROM MALogReports WHERE MAR_DateTime BETWEEN @MAR_DateFrom AND @MAR_DateTo"
        'SelectedPositions
        Dim PositionsSTring As String = ""
        If SelectedPositions.Count Then
            Dim Pierwszy As Boolean = True
            ' Example: the positions 'Master' and 'Cook' add ' AND
            ' (MAR_LogUserPosition=@MAR_LogUserPosition0 OR
            ' MAR_LogUserPosition=@MAR_LogUserPosition1)'. The AND works because the date
            ' condition always opens the WHERE.
            PositionsSTring = " AND ("
            For I As Integer = 0 To SelectedPositions.Count - 1
                If Pierwszy = True Then
                    PositionsSTring = PositionsSTring & "MAR_LogUserPosition=@MAR_LogUserPosition" & I.ToString
                    Pierwszy = False
                Else
                    PositionsSTring = PositionsSTring & " OR MAR_LogUserPosition=@MAR_LogUserPosition" & I.ToString
                End If
            Next I
            PositionsSTring = PositionsSTring & ")"

            TreeSQL = TreeSQL & PositionsSTring
        End If
        TreeSQL = TreeSQL & " ORDER BY MAR_DateTime DESC"
        Command = New SqlCommand(TreeSQL, sqlConnection1)
        Command.Parameters.AddWithValue("@MAR_DateFrom", DateFrom)
        Command.Parameters.AddWithValue("@MAR_DateTo", DateTo)
        ' Positions are bound as parameters in list order, matching the numbered placeholders;
        ' each value is the entry's ToString.
        For I As Integer = 0 To SelectedPositions.Count - 1
            Command.Parameters.AddWithValue("@MAR_LogUserPosition" & I.ToString, SelectedPositions(I).ToString)
        Next I
        Try
            sqlConnection1.Open()

            TreeReader = Command.ExecuteReader()
            While TreeReader.Read()

                Dim myReport As New clsMALogReportItem(relVessel)

                myReport.ItemStamp = TreeReader("MAR_ItemStamp").ToString
                myReport.IsReportCompleted = CBool(TreeReader("MAR_IsReportCompleted"))
                myReport.ComponentNumber = TreeReader("MAR_ComponentNumber").ToString
                myReport.ComponentTitle = TreeReader("MAR_ComponentTitle").ToString
                myReport.JobNumber = TreeReader("MAR_JobNumber").ToString
                myReport.JobTitle = TreeReader("MAR_JobTitle").ToString
                myReport.DateTime = CDate(TreeReader("MAR_DateTime"))
                myReport.LogUserName = TreeReader("MAR_LogUserName").ToString
                myReport.LogUserPosition = TreeReader("MAR_LogUserPosition").ToString
                myReport.IsConfirmRequired = CBool(TreeReader("MAR_IsConfirmRequired"))
                myReport.LogConfirmName = TreeReader("MAR_LogConfirmName").ToString
                myReport.LogConfirmPosition = TreeReader("MAR_LogConfirmPosition").ToString
                myReport.Details = TreeReader("MAR_Details").ToString
                myReport.AdvancedReport = TreeReader("MAR_AdvancedReport").ToString
                myReport.AdvancedReportGhost = myReport.AdvancedReport
                myReport.RunHours = CInt(TreeReader("MAR_RunHours"))
                myReport.ReportSource = TreeReader("MAR_ReportSource").ToString
                myReport.WorkOrderPercent = CInt(TreeReader("MAR_WorkOrderPercent"))
                myReport.APNCode = TreeReader("MAR_APNCode").ToString
                myReport.APNValue = CSng(TreeReader("MAR_APNValue"))
                myReport.APNResult = TreeReader("MAR_APNResult").ToString
                myReport.IsCriticalEquipment = CBool(TreeReader("MAR_IsCriticalEquipment"))
                myReport.ExternalReportFile = TreeReader("MAR_ExternalReportFile").ToString
                myReport.ExternalReportFileGhost = myReport.ExternalReportFile
                myReport.IsArchive = CBool(TreeReader("MAR_IsArchive"))
                myReport.AdvancedReportType = TreeReader("MAR_AdvancedReportType").ToString
                myReport.AdvancedReportXml = TreeReader("MAR_AdvancedReportXml").ToString
                ' Rows come newest first across all the selected positions, not grouped by
                ' position.
                Me.Add(myReport)
            End While

            TreeReader.Close()
            sqlConnection1.Close()
        Catch ex As Exception
            sqlConnection1.Close()
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_New_13", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the MAR_ItemStamp of every report with StringToFind anywhere in one of seven text
    ''' columns, newest first. The list itself is not changed. An empty connection string gives an
    ''' empty ArrayList. A failed query shows a message, and the ArrayList may be empty or partial.
    ''' </summary>
    Public Function Find(ByVal StringToFind As String, ByVal VesselConnectionString As String) As ArrayList
        Dim myArray As New ArrayList
        ' The connection string is passed in rather than read from Vessel, so Find also works on
        ' an instance made with the parameterless constructor.
        If VesselConnectionString <> "" Then
            Dim conString As String = VesselConnectionString
            Dim myConnection As New SqlConnection(conString)

            ' A single pattern parameter is tested against all seven columns in one OR chain. The
            ' % on both sides makes it a substring match, and a % or _ inside StringToFind acts as
            ' a wildcard.
            Dim myCommand As String = "SELECT MAR_ItemStamp FROM MALogReports WHERE (MAR_ComponentNumber LIKE @Description OR MAR_ComponentTitle LIKE @Description OR MAR_JobNumber LIKE @Description OR MAR_JobTitle LIKE @Description OR MAR_LogUserName LIKE @Description OR MAR_LogConfirmName LIKE @Description OR MAR_Details LIKE @Description) ORDER BY MAR_DateTime DESC"
            Dim sqlCommand1 As New SqlCommand(myCommand, myConnection)
            Dim myParameter1 As New SqlParameter("@Description", "%" & StringToFind & "%")

            sqlCommand1.Parameters.Add(myParameter1)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader = sqlCommand1.ExecuteReader
                While myReader.Read()
                    ' NULL stamps are skipped, so the result can hold fewer stamps than there are
                    ' matching rows.
                    If Not myReader("MAR_ItemStamp") Is DBNull.Value Then myArray.Add(myReader("MAR_ItemStamp").ToString)
                End While
                myReader.Close()
                myConnection.Close()
            Catch ex As Exception
                myConnection.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMALogReportItemList_Find", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return myArray
    End Function

    ''' <summary>
    ''' For each loaded report, replaces LogUserPosition and LogConfirmPosition values found among
    ''' the PositionPolish entries with the matching PositionEnglish. It also replaces JobTitle with
    ''' the title from the job list built with False. UpdateEditNoExport is called after each
    ''' change, so one report can be updated up to three times.
    ''' </summary>
    Public Sub ConvertInchargedToENG(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        ' Both lists are loaded once and then scanned for each report, so the work grows with the
        ' number of reports times the number of positions, plus reports times jobs.
        Dim PositionsList As New clsPositionList(VesselsConnectionString)
        Dim JobsList As New clsMAJobList(DatabaseConnectionString, VesselsConnectionString, False)
        '1st convert user position LogUserPosition inchared to teh positions eng translated in PosistionsList
        For ReportsIter As Integer = 0 To Me.Count - 1
            For PositionIter As Integer = 0 To PositionsList.Count - 1
                ' Exit For stops at the first matching position, so if several entries share a
                ' PositionPolish value the first one wins; a position with no match is left
                ' unchanged.
                If Me.Item(ReportsIter).LogUserPosition = PositionsList.Item(PositionIter).PositionPolish Then Me.Item(ReportsIter).LogUserPosition = PositionsList.Item(PositionIter).PositionEnglish : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
            Next PositionIter
            'Convert the Confirmed by Position
            For PositionIter As Integer = 0 To PositionsList.Count - 1
                ' The confirm position is checked separately, so a report can have one position
                ' converted and the other left as it was.
                If Me.Item(ReportsIter).LogConfirmPosition = PositionsList.Item(PositionIter).PositionPolish Then Me.Item(ReportsIter).LogConfirmPosition = PositionsList.Item(PositionIter).PositionEnglish : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
            Next PositionIter
            'convert Job Title  to EnglishTitle
            For JobsIter As Integer = 0 To JobsList.Count - 1
                ' Only a differing title triggers the change and the Exit For. When the title
                ' already matches, the loop keeps scanning, so a later entry with the same job
                ' number and a different title would still overwrite it.
                If Me.Item(ReportsIter).JobNumber = JobsList.Item(JobsIter).JobNumber Then
                    If Not Me.Item(ReportsIter).JobTitle = JobsList.Item(JobsIter).JobTitle Then Me.Item(ReportsIter).JobTitle = JobsList.Item(JobsIter).JobTitle : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
                End If
            Next JobsIter
        Next ReportsIter
    End Sub

    ''' <summary>
    ''' Mirror of ConvertInchargedToENG: positions matching PositionEnglish become PositionPolish,
    ''' and job titles come from the job list built with True.
    ''' </summary>
    Public Sub ConvertInchargedToPOL(ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String)
        Dim PositionsList As New clsPositionList(VesselsConnectionString)
        ' The True flag is the only difference from the job list used by the English pass; which
        ' title each flag yields is decided inside clsMAJobList.
        Dim JobsList As New clsMAJobList(DatabaseConnectionString, VesselsConnectionString, True)
        For ReportsIter As Integer = 0 To Me.Count - 1
            For PositionIter As Integer = 0 To PositionsList.Count - 1
                If Me.Item(ReportsIter).LogUserPosition = PositionsList.Item(PositionIter).PositionEnglish Then Me.Item(ReportsIter).LogUserPosition = PositionsList.Item(PositionIter).PositionPolish : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
            Next PositionIter
            'Convert the Confirmed by Position
            For PositionIter As Integer = 0 To PositionsList.Count - 1
                If Me.Item(ReportsIter).LogConfirmPosition = PositionsList.Item(PositionIter).PositionEnglish Then Me.Item(ReportsIter).LogConfirmPosition = PositionsList.Item(PositionIter).PositionPolish : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
            Next PositionIter
            For JobsIter As Integer = 0 To JobsList.Count - 1
                If Me.Item(ReportsIter).JobNumber = JobsList.Item(JobsIter).JobNumber Then
                    ' As in the English pass, UpdateEditNoExport runs only when the title actually
                    ' differs.
                    If Not Me.Item(ReportsIter).JobTitle = JobsList.Item(JobsIter).JobTitle Then Me.Item(ReportsIter).JobTitle = JobsList.Item(JobsIter).JobTitle : Me.Item(ReportsIter).UpdateEditNoExport() : Exit For
                End If
            Next JobsIter
        Next ReportsIter
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Records that Dispose has run; this flag is the only state the disposal code touches.
    ''' </summary>
    Private disposedValue As Boolean = False ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' The flag is set whatever its previous value, so repeated calls leave the object in the
        ' same state.
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        ' Tells the runtime not to call a finalizer for this object once it has been disposed, as
        ' the standard disposable pattern does.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
