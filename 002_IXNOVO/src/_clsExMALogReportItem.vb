' Maps one row of the MALogReports table, keyed by a string stamp, onto an in-memory object and
' writes it back as an insert, update or delete. A constructor either builds a blank item with a
' fresh GUID stamp or, given an existing stamp and a non-empty connection string, fills every
' field from the matching row. UpdateNew, UpdateEdit and UpdateDelete each open their own
' connection and first check whether a row with the stamp exists. Each acts only when that check
' suits its operation and then records the outcome on the shared ExportLogger, except after an
' exception. Results are the affected row count on success, a negative code when the operation is
' refused, and 0 when an exception was shown in a message box.
Imports System.Data.SqlClient

''' <summary>
''' Holds all MALogReports columns as private fields behind plain get/set properties. The only state
''' shared between calls is these fields and the ExportLogger built in a constructor, so property
''' changes reach the database only at the next UpdateNew or UpdateEdit.
''' </summary>
Public Class _clsExMALogReportItem

    Implements IDisposable

    '-------------------------------------------------------------------
    Public ExportLogger As clsExportLogger
    ''' <summary>
    ''' Set to True by Dispose(Boolean); nothing else in this class reads it.
    ''' </summary>
    Private disposedValue As Boolean = False
    '----- DB access
    Private _ExportLoggerItemStamp As String
    ''' <summary>
    ''' Changing this after construction updates only the field; the ExportLogger keeps the stamp it
    ''' was created with.
    ''' </summary>
    Public Property ExportLoggerItemStamp() As String
        Get
            Return _ExportLoggerItemStamp
        End Get
        Set(ByVal value As String)
            _ExportLoggerItemStamp = value
        End Set
    End Property


    Private _ItemStamp As String
    ''' <summary>
    ''' Key of the MALogReports row. Every SELECT, UPDATE and DELETE in this class filters on it, so
    ''' changing it sends later Update calls to a different row.
    ''' </summary>
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property


    Private _IsReportCompleted As Boolean
    ''' <summary>
    ''' Defaults to True for new or unmatched items and when the stored column is NULL.
    ''' </summary>
    Public Property IsReportCompleted() As Boolean
        Get
            Return _IsReportCompleted
        End Get
        Set(ByVal value As Boolean)
            _IsReportCompleted = value
        End Set
    End Property


    Private _ComponentNumber As String
    Public Property ComponentNumber() As String
        Get
            Return _ComponentNumber
        End Get
        Set(ByVal value As String)
            _ComponentNumber = value
        End Set
    End Property


    Private _ComponentTitle As String
    Public Property ComponentTitle() As String
        Get
            Return _ComponentTitle
        End Get
        Set(ByVal value As String)
            _ComponentTitle = value
        End Set
    End Property


    Private _JobNumber As String
    Public Property JobNumber() As String
        Get
            Return _JobNumber
        End Get
        Set(ByVal value As String)
            _JobNumber = value
        End Set
    End Property


    Private _JobTitle As String
    Public Property JobTitle() As String
        Get
            Return _JobTitle
        End Get
        Set(ByVal value As String)
            _JobTitle = value
        End Set
    End Property


    Private _DateTime As Date
    ''' <summary>
    ''' Local time at construction unless it is loaded from a non-NULL MAR_DateTime.
    ''' </summary>
    Public Property DateTime() As Date
        Get
            Return _DateTime
        End Get
        Set(ByVal value As Date)
            _DateTime = value
        End Set
    End Property


    Private _LogUserName As String
    Public Property LogUserName() As String
        Get
            Return _LogUserName
        End Get
        Set(ByVal value As String)
            _LogUserName = value
        End Set
    End Property


    Private _LogUserPosition As String
    Public Property LogUserPosition() As String
        Get
            Return _LogUserPosition
        End Get
        Set(ByVal value As String)
            _LogUserPosition = value
        End Set
    End Property


    Private _IsConfirmRequired As Boolean
    Public Property IsConfirmRequired() As Boolean
        Get
            Return _IsConfirmRequired
        End Get
        Set(ByVal value As Boolean)
            _IsConfirmRequired = value
        End Set
    End Property


    Private _LogConfirmName As String
    Public Property LogConfirmName() As String
        Get
            Return _LogConfirmName
        End Get
        Set(ByVal value As String)
            _LogConfirmName = value
        End Set
    End Property


    Private _LogConfirmPosition As String
    Public Property LogConfirmPosition() As String
        Get
            Return _LogConfirmPosition
        End Get
        Set(ByVal value As String)
            _LogConfirmPosition = value
        End Set
    End Property


    Private _Details As String
    Public Property Details() As String
        Get
            Return _Details
        End Get
        Set(ByVal value As String)
            _Details = value
        End Set
    End Property


    Private _AdvancedReport As String
    Public Property AdvancedReport() As String
        Get
            Return _AdvancedReport
        End Get
        Set(ByVal value As String)
            _AdvancedReport = value
        End Set
    End Property


    Private _AdvancedReportGhost As String
    ''' <summary>
    ''' Loaded as a copy of AdvancedReport. It appears in no SQL statement here, so it keeps the
    ''' loaded text when AdvancedReport is changed and is never saved.
    ''' </summary>
    Public Property AdvancedReportGhost() As String
        Get
            Return _AdvancedReportGhost
        End Get
        Set(ByVal value As String)
            _AdvancedReportGhost = value
        End Set
    End Property


    Private _RunHours As Integer
    Public Property RunHours() As Integer
        Get
            Return _RunHours
        End Get
        Set(ByVal value As Integer)
            _RunHours = value
        End Set
    End Property


    Private _ReportSource As String
    Public Property ReportSource() As String
        Get
            Return _ReportSource
        End Get
        Set(ByVal value As String)
            _ReportSource = value
        End Set
    End Property


    Private _WorkOrderPercent As Integer
    Public Property WorkOrderPercent() As Integer
        Get
            Return _WorkOrderPercent
        End Get
        Set(ByVal value As Integer)
            _WorkOrderPercent = value
        End Set
    End Property


    Private _APNCode As String
    Public Property APNCode() As String
        Get
            Return _APNCode
        End Get
        Set(ByVal value As String)
            _APNCode = value
        End Set
    End Property


    Private _APNValue As Single
    ''' <summary>
    ''' Single precision. Values read from MAR_APNValue are converted to it implicitly on load.
    ''' </summary>
    Public Property APNValue() As Single
        Get
            Return _APNValue
        End Get
        Set(ByVal value As Single)
            _APNValue = value
        End Set
    End Property


    Private _APNResult As String
    Public Property APNResult() As String
        Get
            Return _APNResult
        End Get
        Set(ByVal value As String)
            _APNResult = value
        End Set
    End Property


    Private _IsCriticalEquipment As Boolean
    Public Property IsCriticalEquipment() As Boolean
        Get
            Return _IsCriticalEquipment
        End Get
        Set(ByVal value As Boolean)
            _IsCriticalEquipment = value
        End Set
    End Property


    Private _ExternalReportFile As String
    Public Property ExternalReportFile() As String
        Get
            Return _ExternalReportFile
        End Get
        Set(ByVal value As String)
            _ExternalReportFile = value
        End Set
    End Property


    Private _IsArchive As Boolean
    Public Property IsArchive() As Boolean
        Get
            Return _IsArchive
        End Get
        Set(ByVal value As Boolean)
            _IsArchive = value
        End Set
    End Property


    Private _AdvancedReportType As String
    Public Property AdvancedReportType() As String
        Get
            Return _AdvancedReportType
        End Get
        Set(ByVal value As String)
            _AdvancedReportType = value
        End Set
    End Property


    Private _AdvancedReportXml As String
    Public Property AdvancedReportXml() As String
        Get
            Return _AdvancedReportXml
        End Get
        Set(ByVal value As String)
            _AdvancedReportXml = value
        End Set
    End Property


    Private _ConnectionString As String
    ''' <summary>
    ''' Read by each Update method at call time; an empty or Nothing value makes them return -4
    ''' without touching the database. The ExportLogger keeps the connection string that was given
    ''' to the constructor.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property


    '---------------------------------------------------------------------
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal VesselConnectionString As String)

        ' Builds a blank item without any database access, ready for a later UpdateNew. The logger
        ' is tied to the given export stamp and connection string.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        _ExportLoggerItemStamp = ExportLoggerItemStamp
        ' A fresh GUID in its default 36-character hyphenated text form gives the new item its own
        ' key.
        _ItemStamp = System.Guid.NewGuid.ToString

        ' These defaults match those the second constructor uses when no row is found or no stamp
        ' is given, and the DBNull fallbacks used while loading.
        _IsReportCompleted = True
        _ConnectionString = VesselConnectionString
        _ComponentNumber = ""
        _ComponentTitle = ""
        _JobNumber = ""
        _JobTitle = ""
        _DateTime = Date.Now
        _LogUserName = ""
        _LogUserPosition = ""
        _IsConfirmRequired = False
        _LogConfirmName = ""
        _LogConfirmPosition = ""
        _Details = ""
        _AdvancedReport = ""
        _AdvancedReportGhost = ""
        _RunHours = 0
        _ReportSource = ""
        _WorkOrderPercent = 0
        _APNCode = ""
        _APNValue = 0.0
        _APNResult = ""
        _IsCriticalEquipment = False
        _ExternalReportFile = ""
        _IsArchive = False
        _AdvancedReportType = ""
        _AdvancedReportXml = ""


    End Sub
    '---------------------------------------------------------------------
    Public Sub New(ByVal ExportLoggerItemStamp As String, ByVal ItemStamp As String, ByVal VesselConnectionString As String)

        ' Loads an existing item when ItemStamp is non-empty and otherwise behaves like the first
        ' constructor. The logger is created in both cases.
        ExportLogger = New clsExportLogger(ExportLoggerItemStamp, VesselConnectionString)

        ' In Visual Basic a Nothing string compares equal to "", so a Nothing stamp also takes the
        ' Else branch and gets a new GUID.
        If Not ItemStamp = "" Then

            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = ItemStamp

            _ConnectionString = VesselConnectionString
            ' When the connection string is empty, only the two stamps and the connection string
            ' are set. The other fields keep their type defaults (Nothing strings, False, 0,
            ' Date.MinValue), not the defaults used elsewhere in this class, so IsReportCompleted
            ' is False in that case.
            If Not ConnectionString = "" Then
                Dim ConnString As String = _ConnectionString
                Dim SqlConn As New SqlConnection(ConnString)
                ' Looks the row up by stamp with a parameter; SELECT * lets the reader address
                ' each column by name below.
                Dim SqlString As String = "SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp"
                Dim SqlComm As New SqlCommand(SqlString, SqlConn)

                ' AddWithValue infers the parameter type from the .NET String, so the stamp is
                ' sent as Unicode text.
                SqlComm.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

                Try
                    SqlConn.Open()

                    Dim rdr As SqlDataReader = SqlComm.ExecuteReader
                    ' Only the first matching row is read; if several rows share the stamp, the
                    ' others are ignored.
                    If rdr.Read Then

                        ' Each column is tested against DBNull before use, so a NULL maps to the
                        ' same default the blank constructor uses. For example, a NULL
                        ' MAR_RunHours gives RunHours 0 and a NULL MAR_DateTime gives the current
                        ' time.
                        If rdr.Item("MAR_IsReportCompleted") Is System.DBNull.Value Then
                            _IsReportCompleted = True
                        Else
                            ' Non-string columns are assigned from the Object the reader returns,
                            ' through implicit conversion. A value that cannot convert raises an
                            ' exception, which the Catch below reports.
                            _IsReportCompleted = rdr.Item("MAR_IsReportCompleted")
                        End If

                        If rdr.Item("MAR_ComponentNumber") Is System.DBNull.Value Then
                            _ComponentNumber = ""
                        Else
                            _ComponentNumber = rdr.Item("MAR_ComponentNumber").ToString
                        End If


                        If rdr.Item("MAR_ComponentTitle") Is System.DBNull.Value Then
                            _ComponentTitle = ""
                        Else
                            _ComponentTitle = rdr.Item("MAR_ComponentTitle").ToString
                        End If


                        If rdr.Item("MAR_JobNumber") Is System.DBNull.Value Then
                            _JobNumber = ""
                        Else
                            _JobNumber = rdr.Item("MAR_JobNumber").ToString
                        End If


                        If rdr.Item("MAR_JobTitle") Is System.DBNull.Value Then
                            _JobTitle = ""
                        Else
                            _JobTitle = rdr.Item("MAR_JobTitle").ToString
                        End If


                        If rdr.Item("MAR_DateTime") Is System.DBNull.Value Then
                            _DateTime = Date.Now
                        Else
                            ' Assigned straight from the reader's Object; a stored datetime value
                            ' comes back as a Date.
                            _DateTime = rdr.Item("MAR_DateTime")
                        End If


                        If rdr.Item("MAR_LogUserName") Is System.DBNull.Value Then
                            _LogUserName = ""
                        Else
                            _LogUserName = rdr.Item("MAR_LogUserName").ToString
                        End If


                        If rdr.Item("MAR_LogUserPosition") Is System.DBNull.Value Then
                            _LogUserPosition = ""
                        Else
                            _LogUserPosition = rdr.Item("MAR_LogUserPosition").ToString
                        End If


                        If rdr.Item("MAR_IsConfirmRequired") Is System.DBNull.Value Then
                            _IsConfirmRequired = False
                        Else
                            _IsConfirmRequired = rdr.Item("MAR_IsConfirmRequired")
                        End If


                        If rdr.Item("MAR_LogConfirmName") Is System.DBNull.Value Then
                            _LogConfirmName = ""
                        Else
                            _LogConfirmName = rdr.Item("MAR_LogConfirmName").ToString
                        End If


                        If rdr.Item("MAR_LogConfirmPosition") Is System.DBNull.Value Then
                            _LogConfirmPosition = ""
                        Else
                            _LogConfirmPosition = rdr.Item("MAR_LogConfirmPosition").ToString
                        End If


                        If rdr.Item("MAR_Details") Is System.DBNull.Value Then
                            _Details = ""
                        Else
                            _Details = rdr.Item("MAR_Details").ToString
                        End If


                        If rdr.Item("MAR_AdvancedReport") Is System.DBNull.Value Then
                            _AdvancedReport = ""
                        Else
                            _AdvancedReport = rdr.Item("MAR_AdvancedReport").ToString
                        End If

                        ' The copy is taken right after AdvancedReport is loaded, so it equals the
                        ' stored MAR_AdvancedReport text as of loading.
                        _AdvancedReportGhost = _AdvancedReport

                        If rdr.Item("MAR_RunHours") Is System.DBNull.Value Then
                            _RunHours = 0
                        Else
                            _RunHours = rdr.Item("MAR_RunHours")
                        End If


                        If rdr.Item("MAR_ReportSource") Is System.DBNull.Value Then
                            _ReportSource = ""
                        Else
                            _ReportSource = rdr.Item("MAR_ReportSource").ToString
                        End If


                        If rdr.Item("MAR_WorkOrderPercent") Is System.DBNull.Value Then
                            _WorkOrderPercent = 0
                        Else
                            _WorkOrderPercent = rdr.Item("MAR_WorkOrderPercent")
                        End If


                        If rdr.Item("MAR_APNCode") Is System.DBNull.Value Then
                            _APNCode = ""
                        Else
                            _APNCode = rdr.Item("MAR_APNCode").ToString
                        End If


                        If rdr.Item("MAR_APNValue") Is System.DBNull.Value Then
                            _APNValue = 0.0
                        Else
                            ' The column's numeric value is converted implicitly to Single, which
                            ' can lose precision when the column holds a Double.
                            _APNValue = rdr.Item("MAR_APNValue")
                        End If


                        If rdr.Item("MAR_APNResult") Is System.DBNull.Value Then
                            _APNResult = ""
                        Else
                            _APNResult = rdr.Item("MAR_APNResult").ToString
                        End If


                        If rdr.Item("MAR_IsCriticalEquipment") Is System.DBNull.Value Then
                            _IsCriticalEquipment = False
                        Else
                            _IsCriticalEquipment = rdr.Item("MAR_IsCriticalEquipment")
                        End If


                        If rdr.Item("MAR_ExternalReportFile") Is System.DBNull.Value Then
                            _ExternalReportFile = ""
                        Else
                            _ExternalReportFile = rdr.Item("MAR_ExternalReportFile").ToString
                        End If


                        If rdr.Item("MAR_IsArchive") Is System.DBNull.Value Then
                            _IsArchive = False
                        Else
                            _IsArchive = rdr.Item("MAR_IsArchive")
                        End If


                        If rdr.Item("MAR_AdvancedReportType") Is System.DBNull.Value Then
                            _AdvancedReportType = ""
                        Else
                            _AdvancedReportType = rdr.Item("MAR_AdvancedReportType").ToString
                        End If


                        If rdr.Item("MAR_AdvancedReportXml") Is System.DBNull.Value Then
                            _AdvancedReportXml = ""
                        Else
                            _AdvancedReportXml = rdr.Item("MAR_AdvancedReportXml").ToString
                        End If


                    Else
                        ' No row has this stamp, so the item keeps the supplied stamp but gets
                        ' blank defaults. A later UpdateNew would insert it under that stamp,
                        ' while UpdateEdit and UpdateDelete would return -2 and -3.
                        _IsReportCompleted = True
                        _ConnectionString = VesselConnectionString
                        _ComponentNumber = ""
                        _ComponentTitle = ""
                        _JobNumber = ""
                        _JobTitle = ""
                        _DateTime = Date.Now
                        _LogUserName = ""
                        _LogUserPosition = ""
                        _IsConfirmRequired = False
                        _LogConfirmName = ""
                        _LogConfirmPosition = ""
                        _Details = ""
                        _AdvancedReport = ""
                        _AdvancedReportGhost = ""
                        _RunHours = 0
                        _ReportSource = ""
                        _WorkOrderPercent = 0
                        _APNCode = ""
                        _APNValue = 0.0
                        _APNResult = ""
                        _IsCriticalEquipment = False
                        _ExternalReportFile = ""
                        _IsArchive = False
                        _AdvancedReportType = ""
                        _AdvancedReportXml = ""
                    End If

                    ' The reader is closed before the connection. The Finally block closes the
                    ' connection again, which does nothing on a connection that is already closed.
                    rdr.Close()
                    SqlConn.Close()
                Catch ex As Exception
                    ' The error is shown to the user and not rethrown, so construction still
                    ' completes. Fields set before the failure keep their values and the later
                    ' ones keep their type defaults.
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogReportItem_New", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                Finally
                    SqlConn.Close()
                End Try
            End If
        Else
            ' Same blank state as the first constructor, including a new GUID; an empty or Nothing
            ' stamp is discarded.
            _ExportLoggerItemStamp = ExportLoggerItemStamp
            _ItemStamp = System.Guid.NewGuid.ToString

            _IsReportCompleted = True
            _ConnectionString = VesselConnectionString
            _ComponentNumber = ""
            _ComponentTitle = ""
            _JobNumber = ""
            _JobTitle = ""
            _DateTime = Date.Now
            _LogUserName = ""
            _LogUserPosition = ""
            _IsConfirmRequired = False
            _LogConfirmName = ""
            _LogConfirmPosition = ""
            _Details = ""
            _AdvancedReport = ""
            _AdvancedReportGhost = ""
            _RunHours = 0
            _ReportSource = ""
            _WorkOrderPercent = 0
            _APNCode = ""
            _APNValue = 0.0
            _APNResult = ""
            _IsCriticalEquipment = False
            _ExternalReportFile = ""
            _IsArchive = False
            _AdvancedReportType = ""
            _AdvancedReportXml = ""
        End If

    End Sub
    '---------------------------------------------------------------------
    Public Function UpdateNew(ByVal SyncFileName As String) As Integer

        ' Inserts the item only if no row with its stamp exists yet. For example, a freshly
        ' constructed item is inserted as one row, so the result is 1 and the logger is marked
        ' "Y". An item whose stamp is already stored gives -1 and "Err", and an empty connection
        ' string gives -4.
        If Not _ConnectionString = "" Then
            Dim ConnString As String = _ConnectionString
            Dim SqlConn As New SqlConnection(ConnString)
            Dim SqlString As String = "SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp"
            Dim SqlComm As New SqlCommand(SqlString, SqlConn)

            ' The existence check and the insert share one connection, so the reader is closed in
            ' both branches before anything else runs on it.
            SqlComm.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

            Try
                SqlConn.Open()

                Dim rdr As SqlDataReader = SqlComm.ExecuteReader
                If rdr.Read Then
                    rdr.Close()
                Else
                    ' The reader must be closed before the insert, because a SqlConnection without
                    ' multiple active result sets cannot run a second command while a reader is
                    ' open.
                    rdr.Close()

                    ' Positional INSERT with no column list: the 25 values must match the table's
                    ' columns in count and order. Adding or reordering a column in MALogReports,
                    ' or in this list, breaks the statement. AdvancedReportGhost is not among the
                    ' values.
                    SqlString = "INSERT INTO MALogReports VALUES (@MAR_ItemStamp, @MAR_IsReportCompleted, @MAR_ComponentNumber, @MAR_ComponentTitle, @MAR_JobNumber, @MAR_JobTitle, @MAR_DateTime, @MAR_LogUserName, @MAR_LogUserPosition, @MAR_IsConfirmRequired, @MAR_LogConfirmName, @MAR_LogConfirmPosition, @MAR_Details, @MAR_AdvancedReport, @MAR_RunHours, @MAR_ReportSource, @MAR_WorkOrderPercent, @MAR_APNCode, @MAR_APNValue, @MAR_APNResult, @MAR_IsCriticalEquipment, @MAR_ExternalReportFile, @MAR_IsArchive, @MAR_AdvancedReportType, @MAR_AdvancedReportXml)"
                    Dim SqlCommIns As New SqlCommand(SqlString, SqlConn)
                    SqlCommIns.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                    SqlCommIns.Parameters.AddWithValue("@MAR_IsReportCompleted", _IsReportCompleted)
                    SqlCommIns.Parameters.AddWithValue("@MAR_ComponentNumber", _ComponentNumber)
                    SqlCommIns.Parameters.AddWithValue("@MAR_ComponentTitle", _ComponentTitle)
                    SqlCommIns.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
                    SqlCommIns.Parameters.AddWithValue("@MAR_JobTitle", _JobTitle)
                    SqlCommIns.Parameters.AddWithValue("@MAR_DateTime", _DateTime)
                    SqlCommIns.Parameters.AddWithValue("@MAR_LogUserName", _LogUserName)
                    SqlCommIns.Parameters.AddWithValue("@MAR_LogUserPosition", _LogUserPosition)
                    SqlCommIns.Parameters.AddWithValue("@MAR_IsConfirmRequired", _IsConfirmRequired)
                    SqlCommIns.Parameters.AddWithValue("@MAR_LogConfirmName", _LogConfirmName)
                    SqlCommIns.Parameters.AddWithValue("@MAR_LogConfirmPosition", _LogConfirmPosition)
                    SqlCommIns.Parameters.AddWithValue("@MAR_Details", _Details)
                    SqlCommIns.Parameters.AddWithValue("@MAR_AdvancedReport", _AdvancedReport)
                    SqlCommIns.Parameters.AddWithValue("@MAR_RunHours", _RunHours)
                    SqlCommIns.Parameters.AddWithValue("@MAR_ReportSource", _ReportSource)
                    SqlCommIns.Parameters.AddWithValue("@MAR_WorkOrderPercent", _WorkOrderPercent)
                    SqlCommIns.Parameters.AddWithValue("@MAR_APNCode", _APNCode)
                    SqlCommIns.Parameters.AddWithValue("@MAR_APNValue", _APNValue)
                    SqlCommIns.Parameters.AddWithValue("@MAR_APNResult", _APNResult)
                    SqlCommIns.Parameters.AddWithValue("@MAR_IsCriticalEquipment", _IsCriticalEquipment)
                    SqlCommIns.Parameters.AddWithValue("@MAR_ExternalReportFile", _ExternalReportFile)
                    SqlCommIns.Parameters.AddWithValue("@MAR_IsArchive", _IsArchive)
                    SqlCommIns.Parameters.AddWithValue("@MAR_AdvancedReportType", _AdvancedReportType)
                    SqlCommIns.Parameters.AddWithValue("@MAR_AdvancedReportXml", _AdvancedReportXml)

                    ' ExecuteNonQuery returns the number of rows inserted, normally 1.
                    Dim intResult As Integer = SqlCommIns.ExecuteNonQuery()
                    SqlConn.Close()

                    ' The logger is updated only after the insert has succeeded. If
                    ' ExecuteNonQuery throws, control goes to the Catch and the logger is left
                    ' unchanged.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    ' Exit Function still runs the Finally block, which closes the already closed
                    ' connection again.
                    UpdateNew = intResult
                    Exit Function
                End If

                ' Reached only when the row already existed. No insert is attempted, and the
                ' refusal is recorded with code -1.
                SqlConn.Close()

                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -1
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)

                UpdateNew = -1
            Catch ex As Exception
                ' On any exception the message is shown and the function returns 0, the default
                ' for an Integer function whose result was never assigned.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogReportItem_UpdateNew", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                SqlConn.Close()
            End Try
        Else
            ' Without a connection string nothing is queried; the failure is recorded on the
            ' logger with code -4 and returned.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            UpdateNew = -4
        End If

    End Function
    '---------------------------------------------------------------------
    Public Function UpdateEdit(ByVal SyncFileName As String) As Integer

        ' Overwrites every stored column of an existing row with the current field values. It
        ' returns the UPDATE row count on success, -2 if no row has the stamp, -4 with no
        ' connection string and 0 after an exception.
        If Not ConnectionString = "" Then
            Dim ConnString As String = ConnectionString
            Dim SqlConn As New SqlConnection(ConnString)
            Dim SqlString As String = "SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp"
            Dim SqlComm As New SqlCommand(SqlString, SqlConn)

            SqlComm.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

            Try
                SqlConn.Open()

                Dim rdr As SqlDataReader = SqlComm.ExecuteReader
                ' Unlike UpdateNew, this method proceeds only when the row is found.
                If rdr.Read Then
                    rdr.Close()

                    ' MAR_ItemStamp is set to the same value it is matched on, so the key never
                    ' changes. Every other column is rewritten from the fields, even ones the
                    ' caller did not change; the ghost copy is not included.
                    SqlString = "UPDATE MALogReports SET MAR_ItemStamp=@MAR_ItemStamp, MAR_IsReportCompleted=@MAR_IsReportCompleted, MAR_ComponentNumber=@MAR_ComponentNumber, MAR_ComponentTitle=@MAR_ComponentTitle, MAR_JobNumber=@MAR_JobNumber, MAR_JobTitle=@MAR_JobTitle, MAR_DateTime=@MAR_DateTime, MAR_LogUserName=@MAR_LogUserName, MAR_LogUserPosition=@MAR_LogUserPosition, MAR_IsConfirmRequired=@MAR_IsConfirmRequired, MAR_LogConfirmName=@MAR_LogConfirmName, MAR_LogConfirmPosition=@MAR_LogConfirmPosition, MAR_Details=@MAR_Details, MAR_AdvancedReport=@MAR_AdvancedReport, MAR_RunHours=@MAR_RunHours, MAR_ReportSource=@MAR_ReportSource, MAR_WorkOrderPercent=@MAR_WorkOrderPercent, MAR_APNCode=@MAR_APNCode, MAR_APNValue=@MAR_APNValue, MAR_APNResult=@MAR_APNResult, MAR_IsCriticalEquipment=@MAR_IsCriticalEquipment, MAR_ExternalReportFile=@MAR_ExternalReportFile, MAR_IsArchive=@MAR_IsArchive, MAR_AdvancedReportType=@MAR_AdvancedReportType, MAR_AdvancedReportXml=@MAR_AdvancedReportXml WHERE MAR_ItemStamp=@MAR_ItemStamp"
                    Dim SqlCommUpd As New SqlCommand(SqlString, SqlConn)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_IsReportCompleted", _IsReportCompleted)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ComponentNumber", _ComponentNumber)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ComponentTitle", _ComponentTitle)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_JobNumber", _JobNumber)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_JobTitle", _JobTitle)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_DateTime", _DateTime)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_LogUserName", _LogUserName)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_LogUserPosition", _LogUserPosition)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_IsConfirmRequired", _IsConfirmRequired)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_LogConfirmName", _LogConfirmName)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_LogConfirmPosition", _LogConfirmPosition)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_Details", _Details)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_AdvancedReport", _AdvancedReport)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_RunHours", _RunHours)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ReportSource", _ReportSource)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_WorkOrderPercent", _WorkOrderPercent)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_APNCode", _APNCode)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_APNValue", _APNValue)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_APNResult", _APNResult)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_IsCriticalEquipment", _IsCriticalEquipment)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ExternalReportFile", _ExternalReportFile)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_IsArchive", _IsArchive)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_AdvancedReportType", _AdvancedReportType)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_AdvancedReportXml", _AdvancedReportXml)

                    ' If several rows share the stamp, all of them are updated and the count
                    ' reflects that; for example, two matching rows give 2.
                    Dim intResult As Integer = SqlCommUpd.ExecuteNonQuery()
                    SqlConn.Close()


                    ' On success the logger is marked "Y" with the sync file name; SyncError is
                    ' not set on this path.
                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    UpdateEdit = intResult
                    Exit Function
                End If

                ' No row was found and the reader is still open, so it is closed before the
                ' connection and code -2 is recorded.
                rdr.Close()
                SqlConn.Close()

                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -2
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)

                UpdateEdit = -2
            Catch ex As Exception
                ' The exception is not rethrown. The logger is not updated and the function
                ' returns 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogReportItem_UpdateEdit", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                SqlConn.Close()
            End Try
        Else
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            UpdateEdit = -4
        End If

    End Function
    '---------------------------------------------------------------------
    Public Function UpdateDelete(ByVal SyncFileName As String) As Integer

        ' Deletes the rows with this item's stamp if any exist. It returns the number of rows
        ' removed, -3 when none matches, -4 with no connection string and 0 after an exception.
        If Not _ConnectionString = "" Then
            Dim ConnString As String = _ConnectionString
            Dim SqlConn As New SqlConnection(ConnString)
            Dim SqlString As String = "SELECT * FROM MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp"
            Dim SqlComm As New SqlCommand(SqlString, SqlConn)

            SqlComm.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

            Try
                SqlConn.Open()

                Dim rdr As SqlDataReader = SqlComm.ExecuteReader
                If rdr.Read Then
                    rdr.Close()

                    ' T-SQL accepts DELETE without FROM. The filter uses the same stamp parameter
                    ' as the check above, so every row with that stamp is removed.
                    SqlString = "DELETE MALogReports WHERE MAR_ItemStamp=@MAR_ItemStamp"
                    Dim SqlCommUpd As New SqlCommand(SqlString, SqlConn)
                    SqlCommUpd.Parameters.AddWithValue("@MAR_ItemStamp", _ItemStamp)

                    ' For example, one matching row gives 1 and two rows sharing the stamp give 2.
                    ' The in-memory fields stay as they were, so the same object could be passed
                    ' to UpdateNew afterwards.
                    Dim intResult As Integer = SqlCommUpd.ExecuteNonQuery()
                    SqlConn.Close()


                    ExportLogger.Synchronized = "Y"
                    ExportLogger.SyncFileName = SyncFileName
                    ExportLogger.UpdateEditEntry(False)

                    UpdateDelete = intResult
                    Exit Function
                End If

                ' The existence check found nothing, so no delete runs and code -3 is recorded on
                ' the logger.
                rdr.Close()
                SqlConn.Close()

                ExportLogger.Synchronized = "Err"
                ExportLogger.SyncError = -3
                ExportLogger.SyncFileName = SyncFileName
                ExportLogger.UpdateEditEntry(False)

                UpdateDelete = -3
                Exit Function
            Catch ex As Exception
                ' As in the other Update methods, the message is shown, the logger is left
                ' untouched and the result is 0.
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "_clsExMALogReportItem_UpdateDelete", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Finally
                SqlConn.Close()
            End Try
        Else
            ' Same -4 handling as in UpdateNew and UpdateEdit; the database is never contacted.
            ExportLogger.Synchronized = "Err"
            ExportLogger.SyncError = -4
            ExportLogger.SyncFileName = SyncFileName
            ExportLogger.UpdateEditEntry(False)

            UpdateDelete = -4
            Exit Function
        End If
    End Function
    '========================================================================================================================
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        ' The flag is set on every call, whatever the disposing argument is.
        Me.disposedValue = True
    End Sub
    ''' <summary>
    ''' Standard IDisposable entry point: it runs Dispose(True), then tells the garbage collector
    ''' not to finalize this instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
