''' <summary>
''' Holds one row of the MAAdvancedReports table in memory and moves it to and from SQL Server
''' through ADO.NET commands built on the stored connection string. The constructors,
''' LoadByItemStamp and LoadByName fill the object. They copy each column with null-to-default
''' handling, snapshot the file and XML values into ghost fields, and then call GetHaveTrends to
''' check MATrends. UpdateNew inserts, UpdateEdit rewrites the editable columns and UpdateDelete
''' sets only the deletion flag. Unless NotToExport is passed, each successful write then hands the
''' stamp to clsExportLogger with an action letter. Database errors in loads and saves are shown in
''' a DevExpress message box.
''' </summary>
Public Class clsMAAdvancedReport
    Implements IDisposable

    ''' <summary>
    ''' Key of the row in MAAdvancedReports (MAD_ItemStamp). A new object gets a fresh GUID string,
    ''' and every load, update and the MATrends lookup filter on this value.
    ''' </summary>
    Private _ItemStamp As String
    ''' <summary>
    ''' True until a matching row has been read. No save method reads or changes it; each one checks
    ''' the database itself, so callers use this flag to choose between UpdateNew and UpdateEdit.
    ''' </summary>
    Private _IsNew As Boolean
    ''' <summary>
    ''' Mirrors MAD_IsDeleted. Only UpdateNew and UpdateDelete write it to the row, because
    ''' UpdateEdit leaves that column out of its SET list.
    ''' </summary>
    Private _IsDeleted As Boolean
    Private _AdvancedReportTitle As String
    Private _AdvancedReportDescription As String
    Private _AdvancedReportFile As String
    ''' <summary>
    ''' The file name as last read from the database. UpdateEdit compares it with the current file
    ''' name to choose the sixth argument passed to the export logger.
    ''' </summary>
    Private _AdvancedReportFileGhost As String
    ''' <summary>
    ''' Set only by GetHaveTrends from MATrends, and never written back to MAAdvancedReports.
    ''' </summary>
    Private _HaveTrends As Boolean
    ''' <summary>
    ''' Defaults to "Internal". UpdateEdit logs an export only when the value is exactly "File" or
    ''' "Internal", compared case-sensitively.
    ''' </summary>
    Private _AdvancedReportType As String
    Private _AdvancedReportXml As String
    ''' <summary>
    ''' Snapshot of AdvancedReportXml, taken by each successful load at the same time as the file
    ''' ghost.
    ''' </summary>
    Private _AdvancedReportXmlGhost As String

    ''' <summary>
    ''' Used by every database method except IsAdvancedReport. When it is empty, the loaders query
    ''' nothing and the three save methods return -4.
    ''' </summary>
    Private _ConnectionString As String

#Region "Name - Getters / Setters"

    ''' <summary>
    ''' Report unique code identifier
    ''' </summary>
    ''' <returns></returns>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            ' Changing the stamp points later loads, updates and trend lookups at another row, but
            ' it does not reload any field.
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Report will be marked as new if we Load a new class or create a New()
    ''' </summary>
    ''' <returns></returns>
    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            ' The save methods ignore this value, so setting it does not change what UpdateNew or
            ' UpdateEdit do.
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' Report will be marked as deleted or not deleted
    ''' </summary>
    ''' <returns></returns>
    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Report title
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportTitle As String
        Get
            Return _AdvancedReportTitle
        End Get
        Set(ByVal value As String)
            _AdvancedReportTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Report description or comments
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportDescription As String
        Get
            Return _AdvancedReportDescription
        End Get
        Set(ByVal value As String)
            _AdvancedReportDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Report physical filename
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportFile As String
        Get
            Return _AdvancedReportFile
        End Get
        Set(ByVal value As String)
            _AdvancedReportFile = value
        End Set
    End Property


    ''' <summary>
    ''' Original report physical filename to check for changes
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportFileGhost As String
        Get
            Return _AdvancedReportFileGhost
        End Get
        Set(ByVal value As String)
            ' Overwriting the ghost changes which logger argument UpdateEdit picks on the next
            ' save for a "File" report.
            _AdvancedReportFileGhost = value
        End Set
    End Property

    ''' <summary>
    ''' Report has trends attached
    ''' </summary>
    ''' <returns></returns>
    Public Property HaveTrends As Boolean
        Get
            Return _HaveTrends
        End Get
        Set(ByVal value As Boolean)
            ' A value set here is replaced the next time GetHaveTrends runs, which includes every
            ' successful load.
            _HaveTrends = value
        End Set
    End Property


    ''' <summary>
    ''' Which type of report - XML / Have to save After AdvancedReportFile to change to Internal
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportType As String
        Get
            Return _AdvancedReportType
        End Get
        Set(ByVal value As String)
            ' Only the exact strings "File" and "Internal" lead to an export entry from
            ' UpdateEdit; any other value still saves but is not logged on edit.
            _AdvancedReportType = value
        End Set
    End Property

    ''' <summary>
    ''' AdvancedReportXml stores the advanced report when AdvancedReportType is Internal.
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportXml As String
        Get
            Return _AdvancedReportXml
        End Get
        Set(ByVal value As String)
            _AdvancedReportXml = value
        End Set
    End Property

    ''' <summary>
    ''' AdvancedReportXmlGhost stores the original content to check for changes.
    ''' </summary>
    ''' <returns></returns>
    Public Property AdvancedReportXmlGhost As String
        Get
            Return _AdvancedReportXmlGhost
        End Get
        Set(ByVal value As String)
            _AdvancedReportXmlGhost = value
        End Set
    End Property

    ''' <summary>
    ''' Connection string to reach database
    ''' </summary>
    ''' <returns></returns>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            ' Each method opens its own connection from this string, so changing it redirects all
            ' later loads and saves to another database.
            _ConnectionString = value
        End Set
    End Property

#End Region

#Region "Name - Constructors"

    ''' <summary>
    ''' Creates a new report object
    ''' </summary>
    ''' <param name="VesselConnectionString">Database connection string (this is to make sure we connect to the correct database)</param>
    ''' <remarks>This is not saved in the database until UpdateNew() is executed</remarks>
    Public Sub New(ByVal VesselConnectionString As String)

        ' A fresh GUID string becomes the primary key, so objects built this way get distinct keys
        ' in practice. Nothing is written to the database until UpdateNew runs.
        _ItemStamp = System.Guid.NewGuid.ToString
        _ConnectionString = VesselConnectionString
        ''Now establish some default values
        _IsDeleted = False
        ' IsNew True marks the object as not yet stored. The "Internal" type matches the fallback
        ' that the loaders apply to a null type column.
        _IsNew = True
        _AdvancedReportTitle = ""
        _AdvancedReportDescription = ""
        _AdvancedReportFile = ""
        _AdvancedReportFileGhost = ""
        _AdvancedReportType = "Internal"
        _AdvancedReportXml = ""
        _AdvancedReportXmlGhost = ""
        _HaveTrends = False

    End Sub

    ''' <summary>
    ''' Creates a new Report object and loads it based on the passed argument
    ''' </summary>
    ''' <param name="ItemStamp">Text code of the report</param>
    ''' <param name="VesselConnectionString">Database connection string to verify object existance in the database</param>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        ''First test the parameters passed to the object
        If ItemStamp <> "" Then
            ' A non-empty stamp is kept even when no row matches, so a later UpdateNew inserts
            ' under this caller-chosen key.
            _ItemStamp = ItemStamp
            ''Now load the report details from database
            _ConnectionString = VesselConnectionString
            ' With an empty connection string the load is skipped. Apart from the stamp, every
            ' field then keeps its type default: Nothing for strings and False for the flags,
            ' including IsNew.
            If _ConnectionString <> "" Then
                Dim SQLcon1 As New SqlClient.SqlConnection(_ConnectionString)
                ' SELECT * is read by column name below, so the table's column order does not
                ' matter here, unlike for the INSERT in UpdateNew.
                Dim SQLcom1 As New SqlClient.SqlCommand("SELECT * " & _
                                    "FROM MAAdvancedReports " & _
                                    "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)
                SQLcom1.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                Try
                    SQLcon1.Open()
                    Dim SQLread1 As SqlClient.SqlDataReader = SQLcom1.ExecuteReader
                    ' Only the first returned row is read. If several rows shared the stamp, the
                    ' others would be ignored.
                    If SQLread1.Read Then
                        ' Each nullable column is checked against DBNull first, because CBool on
                        ' DBNull throws. A null deletion flag counts as not deleted.
                        If SQLread1("MAD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLread1("MAD_IsDeleted"))
                        End If
                        ' Any matching row makes the object an existing one, whatever its deletion
                        ' flag. A soft-deleted report therefore loads with IsNew False and
                        ' IsDeleted True.
                        _IsNew = False

                        If SQLread1("MAD_AdvancedReportTitle") Is DBNull.Value Then
                            _AdvancedReportTitle = ""
                        Else
                            _AdvancedReportTitle = SQLread1("MAD_AdvancedReportTitle").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportFile") Is DBNull.Value Then
                            _AdvancedReportFile = ""
                        Else
                            _AdvancedReportFile = SQLread1("MAD_AdvancedReportFile").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportDescription") Is DBNull.Value Then
                            _AdvancedReportDescription = ""
                        Else
                            _AdvancedReportDescription = SQLread1("MAD_AdvancedReportDescription").ToString()
                        End If
                        ' A null type falls back to "Internal", the same default that a new object
                        ' gets.
                        If SQLread1("MAD_AdvancedReportType") Is DBNull.Value Then
                            _AdvancedReportType = "Internal"
                        Else
                            _AdvancedReportType = SQLread1("MAD_AdvancedReportType").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportXml") Is DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = SQLread1("MAD_AdvancedReportXml").ToString()
                        End If
                        ' The ghosts are taken after all columns are read, so they hold exactly
                        ' the stored file and XML values that UpdateEdit compares against later.
                        _AdvancedReportFileGhost = _AdvancedReportFile
                        _AdvancedReportXmlGhost = _AdvancedReportXml
                        ' GetHaveTrends needs _ItemStamp and _ConnectionString to be set, which is
                        ' true at this point. It opens a second connection of its own while this
                        ' reader is still open.
                        GetHaveTrends()
                    Else
                        'Nope, the function did not found a entry in the MAAdvancedReports table with the defined primary key
                        _ConnectionString = VesselConnectionString
                        _IsDeleted = False
                        _IsNew = True
                        _AdvancedReportTitle = ""
                        _AdvancedReportDescription = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportFileGhost = ""
                        _AdvancedReportType = "Internal"
                        _AdvancedReportXml = ""
                        _AdvancedReportXmlGhost = ""
                        _HaveTrends = False
                    End If
                    ' The reader is closed before its connection. On an exception the catch closes
                    ' only the connection, and fields keep whatever had been read before the
                    ' failure.
                    SQLread1.Close()
                    SQLcon1.Close()
                Catch ex As Exception
                    SQLcon1.Close()
                    ' The caption names the failing method. The constructor still completes, so
                    ' the caller receives an object whose fields may be only partly loaded.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp behaves like the one-argument constructor: a new GUID plus all the
            ' defaults, with nothing read from the database.
            _ItemStamp = System.Guid.NewGuid.ToString
            _ConnectionString = VesselConnectionString
            ''Now establish some default values
            _IsDeleted = False
            _IsNew = True
            _AdvancedReportTitle = ""
            _AdvancedReportDescription = ""
            _AdvancedReportFile = ""
            _AdvancedReportFileGhost = ""
            _AdvancedReportType = "Internal"
            _AdvancedReportXml = ""
            _AdvancedReportXmlGhost = ""
            _HaveTrends = False
        End If

    End Sub

    ''' <summary>
    ''' Reloads this instance from the row with the given stamp, using the connection string already
    ''' stored. Column handling is the same as in the two-argument constructor.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String)

        ''First test the parameters passed to the object
        If ItemStamp <> "" Then
            ' The stamp is replaced before the query runs. After a miss, an error or an empty
            ' connection string, the object therefore still points at the requested key.
            _ItemStamp = ItemStamp
            ''Now load the report details from database
            If _ConnectionString <> "" Then
                Dim SQLcon1 As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLcom1 As New SqlClient.SqlCommand("SELECT * " & _
                                    "FROM MAAdvancedReports " & _
                                    "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)
                SQLcom1.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                Try
                    SQLcon1.Open()
                    Dim SQLread1 As SqlClient.SqlDataReader = SQLcom1.ExecuteReader
                    If SQLread1.Read Then
                        If SQLread1("MAD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLread1("MAD_IsDeleted"))
                        End If
                        _IsNew = False

                        If SQLread1("MAD_AdvancedReportTitle") Is DBNull.Value Then
                            _AdvancedReportTitle = ""
                        Else
                            _AdvancedReportTitle = SQLread1("MAD_AdvancedReportTitle").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportFile") Is DBNull.Value Then
                            _AdvancedReportFile = ""
                        Else
                            _AdvancedReportFile = SQLread1("MAD_AdvancedReportFile").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportDescription") Is DBNull.Value Then
                            _AdvancedReportDescription = ""
                        Else
                            _AdvancedReportDescription = SQLread1("MAD_AdvancedReportDescription").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportType") Is DBNull.Value Then
                            _AdvancedReportType = "Internal"
                        Else
                            _AdvancedReportType = SQLread1("MAD_AdvancedReportType").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportXml") Is DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = SQLread1("MAD_AdvancedReportXml").ToString()
                        End If

                        _AdvancedReportFileGhost = _AdvancedReportFile
                        _AdvancedReportXmlGhost = _AdvancedReportXml
                        ' Trends are checked again for the new stamp, which replaces any earlier
                        ' HaveTrends value.
                        GetHaveTrends()

                    Else
                        'Nope, the function did not found a entry in the MAAdvancedReports table with the defined primary key
                        _IsDeleted = False
                        ' On a miss the object becomes a blank new report under the requested
                        ' stamp, while the stored connection string is left as it was.
                        _IsNew = True
                        _AdvancedReportTitle = ""
                        _AdvancedReportDescription = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportFileGhost = ""
                        _AdvancedReportType = "Internal"
                        _AdvancedReportXml = ""
                        _AdvancedReportXmlGhost = ""
                        _HaveTrends = False
                    End If
                    SQLread1.Close()
                    SQLcon1.Close()
                Catch ex As Exception
                    SQLcon1.Close()
                    ' The error is shown and the method returns normally. Callers cannot tell a
                    ' failed load apart from a successful one except through the fields.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_LoadByItemStamp", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' An empty stamp turns the object into a fresh unsaved report with a new GUID; the
            ' connection string is kept.
            _ItemStamp = System.Guid.NewGuid.ToString
            ''Now establish some default values
            _IsDeleted = False
            _IsNew = True
            _AdvancedReportTitle = ""
            _AdvancedReportDescription = ""
            _AdvancedReportFile = ""
            _AdvancedReportFileGhost = ""
            _AdvancedReportType = "Internal"
            _AdvancedReportXml = ""
            _AdvancedReportXmlGhost = ""
            _HaveTrends = False
        End If

    End Sub

    ''' <summary>
    ''' Looks a report up by exact title instead of by key. Deleted rows are not filtered out,
    ''' unlike in IsAdvancedReport.
    ''' </summary>
    Public Sub LoadByName(ByVal AdvancedReportName As String)

        ''First test the parameters passed to the object
        If AdvancedReportName <> "" Then
            ' The title is set from the argument before the query. If no row matches, the miss
            ' branch clears it to "".
            _AdvancedReportTitle = AdvancedReportName
            ''Now load the report details from database
            If _ConnectionString <> "" Then
                Dim SQLcon1 As New SqlClient.SqlConnection(_ConnectionString)
                Dim SQLcom1 As New SqlClient.SqlCommand("SELECT * " & _
                                    "FROM MAAdvancedReports " & _
                                    "WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle", SQLcon1)
                SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportTitle", _AdvancedReportTitle)
                Try
                    SQLcon1.Open()
                    Dim SQLread1 As SqlClient.SqlDataReader = SQLcom1.ExecuteReader
                    ' If several rows share the title, only the first one the server returns is
                    ' loaded, and its stamp replaces _ItemStamp.
                    If SQLread1.Read Then
                        ' A null key column comes back as an empty string rather than Nothing.
                        If SQLread1("MAD_ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = SQLread1("MAD_ItemStamp").ToString()
                        End If
                        If SQLread1("MAD_IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = CBool(SQLread1("MAD_IsDeleted"))
                        End If
                        _IsNew = False

                        ' The title column is not copied from the row, so the title keeps the
                        ' value given as the argument.
                        If SQLread1("MAD_AdvancedReportFile") Is DBNull.Value Then
                            _AdvancedReportFile = ""
                        Else
                            _AdvancedReportFile = SQLread1("MAD_AdvancedReportFile").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportDescription") Is DBNull.Value Then
                            _AdvancedReportDescription = ""
                        Else
                            _AdvancedReportDescription = SQLread1("MAD_AdvancedReportDescription").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportType") Is DBNull.Value Then
                            _AdvancedReportType = "Internal"
                        Else
                            _AdvancedReportType = SQLread1("MAD_AdvancedReportType").ToString()
                        End If
                        If SQLread1("MAD_AdvancedReportXml") Is DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = SQLread1("MAD_AdvancedReportXml").ToString()
                        End If

                        _AdvancedReportFileGhost = _AdvancedReportFile
                        _AdvancedReportXmlGhost = _AdvancedReportXml
                        ' GetHaveTrends now runs with the stamp just read from the row, not the
                        ' stamp the object had before.
                        GetHaveTrends()

                    Else
                        'Nope, the function did not found a entry in the MAAdvancedReports table with the defined title
                        _IsDeleted = False
                        ' On a miss _ItemStamp keeps its previous value, while the title and all
                        ' other fields are reset to defaults.
                        _IsNew = True
                        _AdvancedReportTitle = ""
                        _AdvancedReportDescription = ""
                        _AdvancedReportFile = ""
                        _AdvancedReportFileGhost = ""
                        _AdvancedReportType = "Internal"
                        _AdvancedReportXml = ""
                        _AdvancedReportXmlGhost = ""
                        _HaveTrends = False
                    End If
                    SQLread1.Close()
                    SQLcon1.Close()
                Catch ex As Exception
                    SQLcon1.Close()
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_LoadByName", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ''Now establish some default values
            _IsDeleted = False
            ' An empty name resets the fields to defaults. Unlike the other loaders, it assigns no
            ' new stamp.
            _IsNew = True
            _AdvancedReportTitle = ""
            _AdvancedReportDescription = ""
            _AdvancedReportFile = ""
            _AdvancedReportFileGhost = ""
            _AdvancedReportType = "Internal"
            _AdvancedReportXml = ""
            _AdvancedReportXmlGhost = ""
            _HaveTrends = False
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one non-deleted row has exactly this title. It uses the
    ''' connection string passed in rather than the stored one, and it reads or writes no instance
    ''' field.
    ''' </summary>
    Public Function IsAdvancedReport(ByVal AdvancedReportName As String, ByVal DatabaseConnectionString As String) As Boolean
        ' AdvancedReports is advanced report or not / is NOT deleted 

        Dim _VesselConnectionString As String = DatabaseConnectionString
        Dim Checker As Boolean = False

        If Not _VesselConnectionString = "" Then                'Get it if we know it!

            Dim SQLcon As New SqlClient.SqlConnection(_VesselConnectionString)
            ' MAD_IsDeleted='False' relies on SQL Server converting the string 'False' to bit 0.
            ' GetHaveTrends and UpdateNew use the same filter.
            Dim SQLcom As New SqlClient.SqlCommand("SELECT * FROM MAAdvancedReports WHERE MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle AND MAD_IsDeleted='False'", SQLcon)
            SQLcom.Parameters.AddWithValue("@MAD_AdvancedReportTitle", AdvancedReportName)
            Try
                SQLcon.Open()
                Dim SQLread As SqlClient.SqlDataReader = SQLcom.ExecuteReader

                ' Any row read sets Checker to True. For example, two live reports with the same
                ' title still return True, and zero rows leave it False.
                While SQLread.Read
                    Checker = True
                End While
                SQLread.Close()
                SQLcon.Close()
            Catch ex As Exception
                ' Errors are swallowed without a message, so a failed query returns False, the
                ' same result as no match.
                SQLcon.Close()
            End Try

        End If
        Return Checker
    End Function


    ''' <summary>
    ''' Sets _HaveTrends from whether MATrends holds any non-deleted row that
    ''' MAB_AdvancedReportItemStamp links to this report's stamp. Every successful load calls it.
    ''' </summary>
    Public Sub GetHaveTrends()

        ' ConvertDb is always True, so the comparison below reduces to testing Checker alone.
        Dim ConvertDb As Boolean = True
        Dim Checker As Boolean = False

        If Not _ConnectionString = "" Then                'Get it if we know it!

            Dim SQLcon As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLcom As New SqlClient.SqlCommand("SELECT * FROM MATrends WHERE MAB_AdvancedReportItemStamp=@MAB_AdvancedReportItemStamp AND MAB_IsDeleted='False'", SQLcon)
            SQLcom.Parameters.AddWithValue("@MAB_AdvancedReportItemStamp", _ItemStamp)
            Try
                SQLcon.Open()
                Dim SQLread As SqlClient.SqlDataReader = SQLcom.ExecuteReader
                While SQLread.Read
                    Checker = True
                End While
                SQLread.Close()
                SQLcon.Close()
            Catch ex As Exception
                ' A query error counts as having no trends.
                Checker = False
                SQLcon.Close()
            End Try

        Else
            Checker = False
        End If

        ' Traced cases: two linked live rows give Checker True and set HaveTrends True. Zero rows,
        ' an error or an empty connection string give Checker False and set HaveTrends False.
        If Checker Then
            If Checker = ConvertDb Then
                _HaveTrends = True
            End If
        Else
            _HaveTrends = False
        End If

    End Sub


    ''' <summary>
    ''' Inserts a new Report in the database
    ''' </summary>
    ''' <param name="NotToExport"> No Need To Export This Row To Server </param>
    ''' <returns></returns>
    ''' <remarks>1 = Success, Not 1 = Failure!</remarks>

    Public Function UpdateNew(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' Return codes: -4 when there is no connection string, -1 when a non-deleted row with this
        ' stamp exists, and otherwise the row count from the INSERT, 1 for one row.
        If Not _ConnectionString = "" Then                'Possible problem here - no connection string loaded 
            Dim SQLcon As New SqlClient.SqlConnection(_ConnectionString)

            ' Only live rows block the insert, because the existence check skips rows whose
            ' MAD_IsDeleted is set.
            Dim SQLcom As New SqlClient.SqlCommand("SELECT * " & _
                                       "FROM MAAdvancedReports " & _
                                       "WHERE MAD_ItemStamp=@MAD_ItemStamp AND MAD_IsDeleted='False'", SQLcon)
            SQLcom.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)

            Try
                SQLcon.Open()
                Dim SQLread As SqlClient.SqlDataReader = SQLcom.ExecuteReader

                If SQLread.Read Then
                    'We have already the same thing - no reason to insert
                    SQLcon.Close()
                    Return -1
                Else
                    'Nope, not registered as a UID yet or a string saying its open! 
                    SQLread.Close()

                    ' The INSERT names no columns, so its seven values must match the table's
                    ' column order: stamp, deleted flag, title, file, description, type, XML.
                    Dim SQLcom1 As New SqlClient.SqlCommand("INSERT INTO MAAdvancedReports VALUES " & _
                        "(@MAD_ItemStamp, @MAD_IsDeleted, @MAD_AdvancedReportTitle, @MAD_AdvancedReportFile, " & _
                        "@MAD_AdvancedReportDescription, @MAD_AdvancedReportType, @MAD_AdvancedReportXml)", SQLcon)

                    SQLcom1.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    ' _IsDeleted is passed as it stands, so an object already flagged deleted is
                    ' inserted as a deleted row.
                    SQLcom1.Parameters.AddWithValue("@MAD_IsDeleted", _IsDeleted)
                    SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportTitle", _AdvancedReportTitle)
                    SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportFile", _AdvancedReportFile)
                    SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportDescription", _AdvancedReportDescription)
                    SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportType", _AdvancedReportType)
                    SQLcom1.Parameters.AddWithValue("@MAD_AdvancedReportXml", _AdvancedReportXml)

                    Dim iret As Integer = SQLcom1.ExecuteNonQuery()
                    ' The connection is closed before export logging, which receives only the
                    ' connection string.
                    SQLcon.Close()

                    'E- ZALVINIA Standards here all new items are updating in the Export Log table

                    If NotToExport = False Then
                        ' With NotToExport False, a logger is built with action letter "N", "Y" as
                        ' the sixth argument, a system value read from the application's main
                        ' form, and the caller's SyncFileName, and then UpdateNewEntry(False) is
                        ' called on it.
                        Dim ExpLogs As New clsExportLogger("_clsExMAAdvancedReport", _ItemStamp, "N", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "Y", SyncFileName, "")
                        ExpLogs.UpdateNewEntry(False)
                    End If
                    ' iret is returned whether or not logging ran. Logging is attempted only after
                    ' ExecuteNonQuery has returned.
                    Return iret
                End If

            Catch ex As Exception
                SQLcon.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_UpdateNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'No connection string loaded
            Return -4
        End If


    End Function


    ''' <summary>
    ''' Update the database with the current parameters in this instance of the class for an existing report record
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>1 = Success // -2 = Failure</remarks>
    ''' 

    Public Function UpdateEdit(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' Return codes: -4 when there is no connection string, -2 when no row has this stamp
        ' (deleted rows count as found), and otherwise the row count from the UPDATE.
        If Not _ConnectionString = "" Then                'Possible problem here - no connection string loaded 
            Dim SQLcon1 As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLcom1 As New SqlClient.SqlCommand("SELECT * FROM MAAdvancedReports " & _
                                                "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)
            SQLcom1.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
            Try
                SQLcon1.Open()
                Dim SQLread1 As SqlClient.SqlDataReader = SQLcom1.ExecuteReader

                If SQLread1.Read Then
                    SQLread1.Close()

                    ' MAD_IsDeleted is absent from the SET list, so an edit never changes the
                    ' deletion state. MAD_ItemStamp is set to its own WHERE value, so the key
                    ' stays the same.
                    Dim SQLcom2 As New SqlClient.SqlCommand("UPDATE MAAdvancedReports SET MAD_ItemStamp=@MAD_ItemStamp, " & _
                                                                    "MAD_AdvancedReportTitle=@MAD_AdvancedReportTitle, " & _
                                                                    "MAD_AdvancedReportFile=@MAD_AdvancedReportFile, " & _
                                                                    "MAD_AdvancedReportDescription=@MAD_AdvancedReportDescription, " & _
                                                                    "MAD_AdvancedReportType=@MAD_AdvancedReportType, " & _
                                                                    "MAD_AdvancedReportXml=@MAD_AdvancedReportXml " & _
                                                                    "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)

                    SQLcom2.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    SQLcom2.Parameters.AddWithValue("@MAD_AdvancedReportTitle", _AdvancedReportTitle)
                    SQLcom2.Parameters.AddWithValue("@MAD_AdvancedReportFile", _AdvancedReportFile)
                    SQLcom2.Parameters.AddWithValue("@MAD_AdvancedReportDescription", _AdvancedReportDescription)
                    SQLcom2.Parameters.AddWithValue("@MAD_AdvancedReportType", _AdvancedReportType)
                    SQLcom2.Parameters.AddWithValue("@MAD_AdvancedReportXml", _AdvancedReportXml)

                    Dim iret As Integer = SQLcom2.ExecuteNonQuery()
                    SQLcon1.Close()

                    'E- ZALVINIA Standards here all new items are updating in the Export Log table
                    If (NotToExport = False) And (_AdvancedReportType = "File") Then
                        ' The ghost is not refreshed after saving, so later edits on the same
                        ' object keep comparing against the file name from the last load.
                        If _AdvancedReportFile <> _AdvancedReportFileGhost Then
                            Dim ExpLogs As New clsExportLogger("_clsExMAAdvancedReport", _ItemStamp, "E", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "Y", SyncFileName, "")
                            ExpLogs.UpdateNewEntry(False)
                        Else
                            Dim ExpLogs As New clsExportLogger("_clsExMAAdvancedReport", _ItemStamp, "E", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExpLogs.UpdateNewEntry(False)
                        End If
                    End If
                    ' Internal reports always log with an empty sixth argument. With any type
                    ' other than "File" or "Internal", the edit is saved but no export entry is
                    ' created.
                    If (NotToExport = False) And (_AdvancedReportType = "Internal") Then
                            Dim ExpLogs As New clsExportLogger("_clsExMAAdvancedReport", _ItemStamp, "E", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                            ExpLogs.UpdateNewEntry(False)
                    End If
                    Return iret

                Else
                    'Nope, the function did not found a entry in the MAAdvancedReports table with the defined primary key
                    SQLcon1.Close()
                    ' No row with this stamp exists, so nothing is updated and nothing is logged.
                    Return -2
                End If
            Catch ex As Exception
                SQLcon1.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'No connection string loaded
            Return -4
        End If

    End Function


    ''' <summary>
    ''' Mark this Advanced Report as deleted in the database
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Public Function UpdateDelete(Optional ByVal NotToExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer

        ' Soft delete. Returns -4 when there is no connection string, -3 when no row has the
        ' stamp, and otherwise the row count from the UPDATE; the row itself stays in the table.
        If Not _ConnectionString = "" Then                'Possible problem here - no connection string loaded 
            Dim SQLcon1 As New SqlClient.SqlConnection(_ConnectionString)
            Dim SQLcom1 As New SqlClient.SqlCommand("SELECT * FROM MAAdvancedReports " & _
                                                "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)
            SQLcom1.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
            Try
                SQLcon1.Open()
                Dim SQLread1 As SqlClient.SqlDataReader = SQLcom1.ExecuteReader

                ' A row that is already marked deleted is still found, so deleting twice runs the
                ' update and the export logging twice.
                If SQLread1.Read Then
                    SQLread1.Close()

                    Dim SQLcom2 As New SqlClient.SqlCommand("UPDATE MAAdvancedReports SET MAD_IsDeleted=@MAD_IsDeleted " & _
                                          "WHERE MAD_ItemStamp=@MAD_ItemStamp", SQLcon1)
                    ' The in-memory flag is set before the UPDATE runs, so it reads True even if
                    ' ExecuteNonQuery then throws.
                    _IsDeleted = True
                    SQLcom2.Parameters.AddWithValue("@MAD_ItemStamp", _ItemStamp)
                    SQLcom2.Parameters.AddWithValue("@MAD_IsDeleted", _IsDeleted)

                    Dim iret As Integer = SQLcom2.ExecuteNonQuery()
                    SQLcon1.Close()


                    'E- ZALVINIA Standards here all new items are updating in the Export Log table
                    If NotToExport = False Then
                        ' Deletes are logged with action letter "D" and an empty sixth argument,
                        ' whatever the report type.
                        Dim ExpLogs As New clsExportLogger("_clsExMAAdvancedReport", _ItemStamp, "D", My.Forms.frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                        ExpLogs.UpdateNewEntry(False)
                    End If

                    Return iret

                Else
                    'Nope, the function did not found a entry in the MAAdvancedReports table with the defined primary key
                    SQLcon1.Close()
                    Return -3
                End If
            Catch ex As Exception
                SQLcon1.Close()
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "clsMAAdvancedReport_UpdateDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            'No connection string loaded
            Return -4
        End If

    End Function

#End Region

#Region "Name - IDisposable Support"

    ''' <summary>
    ''' Set by the first Dispose call. The disposing branch is empty, so disposing only sets this
    ''' flag and releases nothing.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' The class declares no finalizer, so this call only completes the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
