' Loads one Status table row for a given DBOwner into properties, keeps it in memory, writes it
' back, works out a summary due date and mails a maintenance summary PDF. New, Load and Refresh
' run the same read: they query Status by owner and copy each column into the backing fields of
' the auto-properties, using a fixed fallback for DBNull. They call funGetEngineeringReportType
' when the main version is 4 or more, and they end with SetSummaryDueDate. UpdateEdit picks its
' UPDATE statement by the exact DBVersion string, so which columns it writes depends on the
' version read last. SendEmailSummary uses the mail fields loaded here together with the vessel's
' mail settings, and read failures show a DevExpress message box instead of propagating.
Imports DevExpress.XtraEditors

''' <summary>
''' IDisposable is implemented only in form: the class holds no connection, reader or mail object as
''' a field, because each method opens and closes its own SqlConnection inside the call.
''' </summary>
Public Class clsStatusVessel
    Implements IDisposable

    ''' <summary>
    ''' This is the key for the WHERE clause of every Status query, and UpdateEdit also writes it
    ''' back. It becomes the marker "ERRO-0000" when the owner passed in is empty or no Status row
    ''' matches it, and Refresh then queries with that marker.
    ''' </summary>
    Public Property DBOwner As String
    ''' <summary>
    ''' Free text from the DBSystem column; it is empty when the column is DBNull or no row was
    ''' found.
    ''' </summary>
    Public Property DBSystem As String
    ''' <summary>
    ''' Read from SyncState by implicit conversion to Boolean; it is False when the column is DBNull
    ''' or no row was found.
    ''' </summary>
    Public Property SyncState As Boolean
    Public Property SyncUser As String
    ''' <summary>
    ''' Holds the raw version string from Status, or "2.0" when the column is DBNull or no row
    ''' matches. UpdateEdit compares it as an exact string, so "4.1" and "4.10" are different cases
    ''' there.
    ''' </summary>
    Public Property DBVersion As String
    ''' <summary>
    ''' This is the whole part of DBVersion: StrToSng parses the string and Int drops the fraction,
    ''' so a parsed 4.3 gives 4. It is only compared with 4, to decide whether ERReportItems is
    ''' checked.
    ''' </summary>
    Public Property DBMainVersion As Integer
    ''' <summary>
    ''' Only ever set to "Ver3" or "Ver4" here. "Ver4" needs a main version of at least 4 and at
    ''' least one row in ERReportItems.
    ''' </summary>
    Public Property EngineeringReportType As String
    ''' <summary>
    ''' Integer counter read from LastUpdateGenerated. It shares one Try with LastUpdateLoaded, so a
    ''' failure on either column sets both to 0.
    ''' </summary>
    Public Property LastUpdateGenerated As Integer
    ''' <summary>
    ''' Counterpart of LastUpdateGenerated, read from LastUpdateLoaded, with the same fallback to 0.
    ''' </summary>
    Public Property LastUpdateLoaded As Integer
    ''' <summary>
    ''' Read from Status_UpdatesGeneratedDate. When the column is DBNull or unreadable it falls back
    ''' to Today(), midnight of the current day, so an unset column looks like an update made today.
    ''' UpdateEdit writes it only for versions 4.3 and later.
    ''' </summary>
    Public Property LastUpdateGeneratedDate As Date
    ''' <summary>
    ''' Read from Status_UpdatesLoadedDate, with the same Today() fallback and the same write rule
    ''' as the generated date.
    ''' </summary>
    Public Property LastUpdateLoadedDate As Date
    ''' <summary>
    ''' Read from Status_IsTTVessel. It belongs to a group of ten values that all fall back together
    ''' when any of them fails to read.
    ''' </summary>
    Public Property IsTimetableVessel As Boolean
    ''' <summary>
    ''' Single values converted implicitly from the row, so a float column keeps only about seven
    ''' significant digits; they default to 0.0.
    ''' </summary>
    Public Property StandardDistance As Single
    Public Property StandardTime As Single
    ''' <summary>
    ''' The two percent values are Integers; a fractional database value is rounded by the implicit
    ''' conversion.
    ''' </summary>
    Public Property StandardDistancePercent As Integer
    Public Property StandardTimePercent As Integer
    ''' <summary>
    ''' The consumption and generation values are Singles in the same group as the standard distance
    ''' and time. UpdateEdit writes them only for version 3.1 and later.
    ''' </summary>
    Public Property AEHFOConsumption As Single
    Public Property BHFOConsumption As Single
    Public Property AEHPowerGeneration As Single
    Public Property SGHPowerGeneration As Single
    ''' <summary>
    ''' Declared as Single, but each read passes it through CInt, so a loaded value is always whole,
    ''' rounded to even on .5: 86.6 becomes 87 and 86.5 becomes 86.
    ''' </summary>
    Public Property StandardRevolutions As Single
    ''' <summary>
    ''' The four IsStandard flags are read with CBool in a group of their own, and a failure on any
    ''' one of them clears all four.
    ''' </summary>
    Public Property IsStandardRevolutions As Boolean
    Public Property IsStandardFuelIndex As Boolean
    Public Property IsStandardSlip As Boolean
    Public Property IsStandardFreeVolume As Boolean
    ''' <summary>
    ''' Defaults to "Polish" when the column is DBNull, unreadable or no row exists. UpdateEdit
    ''' writes it back only for versions 8.1 through 10.1.
    ''' </summary>
    Public Property DBLanguage As String
    '- summary
    Public Property IsSummary As Boolean
    ''' <summary>
    ''' Loaded and saved as text; no method of this class reads it otherwise.
    ''' </summary>
    Public Property TechSuperintendentItemStamp As String
    ''' <summary>
    ''' Recipient for SendEmailSummary with "Technical"; an empty value makes that call return -1.
    ''' </summary>
    Public Property TechSuperintendentMail As String
    Public Property ElectSuperintendentItemStamp As String
    ''' <summary>
    ''' Recipient for SendEmailSummary with "Electric"; an empty value makes that call return -1.
    ''' </summary>
    Public Property ElectSuperintendentMail As String
    ''' <summary>
    ''' When True, SendEmailSummary adds the vessel's own mail address as CC.
    ''' </summary>
    Public Property SummaryNoticeVessel As Boolean
    ''' <summary>
    ''' Number of seven-day windows SetSummaryDueDate counts forward, defaulting to 1. With 0 or
    ''' less the loops do not run and SummaryDueDate keeps its old value.
    ''' </summary>
    Public Property SummaryWeeksNumber As Integer
    ''' <summary>
    ''' Compared as a string with DayOfWeek.ToString, so it has to be the enum name, such as
    ''' "Monday". Any other value never matches and SummaryDueDate stays unchanged.
    ''' </summary>
    Public Property SummaryWeekDay As String
    ''' <summary>
    ''' Stored by New and Load and reused by Refresh, UpdateEdit and funGetEngineeringReportType.
    ''' When it is empty, Refresh does nothing and UpdateEdit returns -4.
    ''' </summary>
    Public Property ConnectionString As String
    ''' <summary>
    ''' Chooses the starting point of SetSummaryDueDate: the day after SummaryGeneratedDate when
    ''' True, and today itself when False.
    ''' </summary>
    Public Property IsSummaryGenerated As Boolean
    ''' <summary>
    ''' Base date for the due date when IsSummaryGenerated is True; it defaults to Today().
    ''' </summary>
    Public Property SummaryGeneratedDate As Date
    ''' <summary>
    ''' Only ever derived by SetSummaryDueDate and never read from or written to the database. It
    ''' keeps its previous value whenever the search finds no matching day.
    ''' </summary>
    Public Property SummaryDueDate As Date
    ''' <summary>
    ''' The three IsSummary flags default to True, False and True respectively and are persisted
    ''' only for versions 10.0 and 10.1.
    ''' </summary>
    Public Property IsSummaryWO As Boolean
    Public Property IsSummaryRO As Boolean
    Public Property IsSummaryReports As Boolean

#Region "New"
    ''' <summary>
    ''' Reads the owner's Status row when the object is built, with three outcomes. An empty or
    ''' Nothing owner, which Visual Basic compares as equal to "", gives the marker defaults. A
    ''' non-empty owner with an empty connection string assigns only DBOwner and ConnectionString,
    ''' leaving the other properties at their .NET defaults (Nothing, 0, False) without a
    ''' SetSummaryDueDate call. Otherwise the fields come from the database row, or from the marker
    ''' defaults when no row exists.
    ''' </summary>
    Public Sub New(DBOwner As String, VesselConnectionString As String)
        If DBOwner <> "" Then
            ' Set before the query because the command parameter reads _DBOwner.
            _DBOwner = DBOwner
            _ConnectionString = VesselConnectionString
            ' Tests the property, which returns the field just assigned. A Nothing connection
            ' string compares equal to "" here, so it also skips the read.
            If ConnectionString <> "" Then
                ' Local copy handed to SqlConnection; the connection is not opened until inside
                ' the Try.
                Dim ConnectionSting As String = _ConnectionString
                Dim Connection = New SqlClient.SqlConnection(ConnectionSting)
                ' Parameterized by owner. Only the first matching row is read, and any further
                ' rows are ignored.
                Dim SQLCmd As String = "SELECT * FROM Status WHERE DBOwner=@DBOwner"
                Dim Command = New SqlClient.SqlCommand(SQLCmd, Connection)
                Command.Parameters.AddWithValue("@DBOwner", _DBOwner)
                ' A single outer Try covers opening, reading and closing. An exception in the
                ' ungrouped columns (DBSystem through DBVersion) goes straight to the message box,
                ' and fields not yet reached keep whatever they held.
                Try
                    Connection.Open()
                    ' The reader stays open while the row is processed, which is why
                    ' funGetEngineeringReportType opens a second connection of its own instead of
                    ' reusing this one.
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    ' Read returns False when no row matches the owner, and that case is handled
                    ' by the defaults branch further down.
                    If Reader.Read() Then
                        ' Each column follows one pattern: DBNull gives a fixed fallback and
                        ' anything else is converted. Reader(name) throws when the result has no
                        ' column of that name.
                        If Reader("DBSystem") Is DBNull.Value Then
                            _DBSystem = ""
                        Else
                            _DBSystem = Reader("DBSystem").ToString()
                        End If
                        If Reader("SyncState") Is DBNull.Value Then
                            _SyncState = False
                        Else
                            ' Converted from Object to Boolean at run time; a value that cannot
                            ' convert throws into the outer catch.
                            _SyncState = Reader("SyncState")
                        End If
                        If Reader("SyncUser") Is DBNull.Value Then
                            _SyncUser = ""
                        Else
                            _SyncUser = Reader("SyncUser").ToString()
                        End If
                        ' A DBNull version counts as "2.0", which gives main version 2 and report
                        ' type "Ver3".
                        If Reader("DBVersion") Is DBNull.Value Then
                            _DBVersion = "2.0"
                        Else
                            _DBVersion = Reader("DBVersion").ToString()
                        End If
                        ' Has to follow the DBVersion assignment. Only the whole part is compared
                        ' next, so "3.1" gives "Ver3" without any query, while "4.0" triggers the
                        ' ERReportItems check.
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        If _DBMainVersion >= 4 Then
                            ' Runs a second query while this reader is still open. Its own errors
                            ' are caught inside and give "Ver3".
                            _EngineeringReportType = funGetEngineeringReportType()
                        Else
                            _EngineeringReportType = "Ver3"
                        End If
                        ' Columns are read in separate Try groups, so a failing group falls back
                        ' to its defaults while the other groups still load. Inside a group, a
                        ' failure on any column resets every member of the group, including the
                        ' ones already read.
                        Try
                            If Reader("LastUpdateGenerated") Is DBNull.Value Then
                                _LastUpdateGenerated = 0
                            Else
                                ' Implicit conversion from Object to Integer; a value out of
                                ' Integer range or not numeric throws, and both counters become 0.
                                _LastUpdateGenerated = Reader("LastUpdateGenerated")
                            End If
                            If Reader("LastUpdateLoaded") Is DBNull.Value Then
                                _LastUpdateLoaded = 0
                            Else
                                _LastUpdateLoaded = Reader("LastUpdateLoaded")
                            End If
                        Catch ex As Exception
                            _LastUpdateGenerated = 0
                            _LastUpdateLoaded = 0
                        End Try
                        Try
                            ' The date columns have a Status_ prefix and names that differ from
                            ' the properties. UpdateEdit maps them through parameters named after
                            ' the properties.
                            If Reader("Status_UpdatesGeneratedDate") Is DBNull.Value Then
                                _LastUpdateGeneratedDate = Today()
                            Else
                                ' Implicit conversion from Object to Date; a value that is not a
                                ' date throws, and both dates become Today().
                                _LastUpdateGeneratedDate = Reader("Status_UpdatesGeneratedDate")
                            End If
                            If Reader("Status_UpdatesLoadedDate") Is DBNull.Value Then
                                _LastUpdateLoadedDate = Today()
                            Else
                                _LastUpdateLoadedDate = Reader("Status_UpdatesLoadedDate")
                            End If
                        Catch ex As Exception
                            _LastUpdateGeneratedDate = Today()
                            _LastUpdateLoadedDate = Today()
                        End Try
                        Try
                            ' Start of the group of ten values: the timetable flag, the standard
                            ' distance and time with their percents, the four consumption and
                            ' generation figures, and the revolutions.
                            If Reader("Status_IsTTVessel") Is DBNull.Value Then
                                _IsTimetableVessel = False
                            Else
                                _IsTimetableVessel = Reader("Status_IsTTVessel")
                            End If
                            If Reader("Status_StandardDistance") Is DBNull.Value Then
                                _StandardDistance = 0.0
                            Else
                                _StandardDistance = Reader("Status_StandardDistance")
                            End If
                            If Reader("Status_StandardTime") Is DBNull.Value Then
                                _StandardTime = 0.0
                            Else
                                _StandardTime = Reader("Status_StandardTime")
                            End If
                            If Reader("Status_StandardDPercent") Is DBNull.Value Then
                                _StandardDistancePercent = 0
                            Else
                                _StandardDistancePercent = Reader("Status_StandardDPercent")
                            End If
                            If Reader("Status_StandardTPercent") Is DBNull.Value Then
                                _StandardTimePercent = 0
                            Else
                                _StandardTimePercent = Reader("Status_StandardTPercent")
                            End If
                            If Reader("Status_AE_H_FO_Consumption") Is DBNull.Value Then
                                _AEHFOConsumption = 0.0
                            Else
                                _AEHFOConsumption = Reader("Status_AE_H_FO_Consumption")
                            End If
                            If Reader("Status_B_H_FO_Consumption") Is DBNull.Value Then
                                _BHFOConsumption = 0.0
                            Else
                                _BHFOConsumption = Reader("Status_B_H_FO_Consumption")
                            End If
                            If Reader("Status_AE_H_P_Generation") Is DBNull.Value Then
                                _AEHPowerGeneration = 0.0
                            Else
                                _AEHPowerGeneration = Reader("Status_AE_H_P_Generation")
                            End If
                            If Reader("Status_SG_H_P_Generation") Is DBNull.Value Then
                                _SGHPowerGeneration = 0.0
                            Else
                                _SGHPowerGeneration = Reader("Status_SG_H_P_Generation")
                            End If
                            If Reader("Status_StandardRevolutions") Is DBNull.Value Then
                                _StandardRevolutions = 0.0
                            Else
                                ' CInt rounds before the result is stored in the Single field, so
                                ' a stored 86.5 arrives as 86 and 87.5 as 88.
                                _StandardRevolutions = CInt(Reader("Status_StandardRevolutions"))
                            End If
                        Catch ex As Exception
                            ' Resets all ten values of this group, including any that were read
                            ' before the failing column.
                            _IsTimetableVessel = False
                            _StandardDistance = 0.0
                            _StandardTime = 0.0
                            _StandardDistancePercent = 0
                            _StandardTimePercent = 0
                            _AEHFOConsumption = 0.0
                            _BHFOConsumption = 0.0
                            _AEHPowerGeneration = 0.0
                            _SGHPowerGeneration = 0.0
                            _StandardRevolutions = 0.0
                        End Try
                        Try
                            ' CBool accepts Boolean, numeric and convertible string values.
                            ' Anything else throws, and the catch clears all four flags.
                            If Reader("Status_IsStandardRevolutions") Is DBNull.Value Then
                                _IsStandardRevolutions = False
                            Else
                                _IsStandardRevolutions = CBool(Reader("Status_IsStandardRevolutions"))
                            End If
                            If Reader("Status_IsStandardFuelIndex") Is DBNull.Value Then
                                _IsStandardFuelIndex = False
                            Else
                                _IsStandardFuelIndex = CBool(Reader("Status_IsStandardFuelIndex"))
                            End If
                            If Reader("Status_IsStandardSlip") Is DBNull.Value Then
                                _IsStandardSlip = False
                            Else
                                _IsStandardSlip = CBool(Reader("Status_IsStandardSlip"))
                            End If
                            If Reader("Status_IsStandardFreeVolume") Is DBNull.Value Then
                                _IsStandardFreeVolume = False
                            Else
                                _IsStandardFreeVolume = CBool(Reader("Status_IsStandardFreeVolume"))
                            End If
                        Catch ex As Exception
                            _IsStandardRevolutions = False
                            _IsStandardFuelIndex = False
                            _IsStandardSlip = False
                            _IsStandardFreeVolume = False
                        End Try
                        Try
                            ' The language has a Try of its own, so a failure here affects no
                            ' other field.
                            If Reader("Status_DBLanguage") Is DBNull.Value Then
                                _DBLanguage = "Polish"
                            Else
                                _DBLanguage = Reader("Status_DBLanguage").ToString()
                            End If
                        Catch ex As Exception
                            _DBLanguage = "Polish"
                        End Try
                        ' The summary group ends with SetSummaryDueDate inside the Try, so the due
                        ' date is computed from the values just read. If reading fails, the catch
                        ' restores the defaults and computes the due date again from them.
                        Try
                            If Reader("Status_IsSummary") Is DBNull.Value Then
                                ' DBNull gives True here, the opposite of the False fallback used
                                ' for most other flags.
                                _IsSummary = True
                            Else
                                _IsSummary = Reader("Status_IsSummary")
                            End If
                            If Reader("Status_TechSuperintendentItemStamp") Is DBNull.Value Then
                                _TechSuperintendentItemStamp = ""
                            Else
                                _TechSuperintendentItemStamp = Reader("Status_TechSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_TechSuperintendentMail") Is DBNull.Value Then
                                _TechSuperintendentMail = ""
                            Else
                                _TechSuperintendentMail = Reader("Status_TechSuperintendentMail").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentItemStamp") Is DBNull.Value Then
                                _ElectSuperintendentItemStamp = ""
                            Else
                                _ElectSuperintendentItemStamp = Reader("Status_ElectSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentMail") Is DBNull.Value Then
                                _ElectSuperintendentMail = ""
                            Else
                                _ElectSuperintendentMail = Reader("Status_ElectSuperintendentMail").ToString()
                            End If
                            If Reader("Status_SummaryNoticeVessel") Is DBNull.Value Then
                                _SummaryNoticeVessel = False
                            Else
                                _SummaryNoticeVessel = Reader("Status_SummaryNoticeVessel")
                            End If
                            If Reader("Status_SummaryWeeksNumber") Is DBNull.Value Then
                                ' The week count defaults to 1, so the due date is searched for in
                                ' the first seven-day window only.
                                _SummaryWeeksNumber = 1
                            Else
                                ' Implicit conversion to Integer; a text or out-of-range value
                                ' sends the whole summary group to its defaults.
                                _SummaryWeeksNumber = Reader("Status_SummaryWeeksNumber")
                            End If
                            If Reader("Status_SummaryWeekDay") Is DBNull.Value Then
                                ' The fallback matches the name that DayOfWeek.Monday.ToString()
                                ' returns, so the due-date search can find it.
                                _SummaryWeekDay = "Monday"
                            Else
                                _SummaryWeekDay = Reader("Status_SummaryWeekDay").ToString()
                            End If
                            If Reader("Status_IsSummaryGenerated") Is DBNull.Value Then
                                _IsSummaryGenerated = False
                            Else
                                _IsSummaryGenerated = Reader("Status_IsSummaryGenerated")
                            End If
                            If Reader("Status_SummaryGeneratedDate") Is DBNull.Value Then
                                _SummaryGeneratedDate = Today()
                            Else
                                _SummaryGeneratedDate = Reader("Status_SummaryGeneratedDate")
                            End If
                            If Reader("Status_IsSummaryWO") Is DBNull.Value Then
                                _IsSummaryWO = True
                            Else
                                _IsSummaryWO = Reader("Status_IsSummaryWO")
                            End If
                            If Reader("Status_IsSummaryRO") Is DBNull.Value Then
                                _IsSummaryRO = False
                            Else
                                _IsSummaryRO = Reader("Status_IsSummaryRO")
                            End If
                            If Reader("Status_IsSummaryReports") Is DBNull.Value Then
                                _IsSummaryReports = True
                            Else
                                _IsSummaryReports = Reader("Status_IsSummaryReports")
                            End If
                            ' Called last so that _SummaryGeneratedDate, _IsSummaryGenerated, the
                            ' week count and the weekday are all in place before the due date is
                            ' derived.
                            SetSummaryDueDate()
                        Catch ex As Exception
                            _IsSummary = True
                            _TechSuperintendentItemStamp = ""
                            _TechSuperintendentMail = ""
                            _ElectSuperintendentItemStamp = ""
                            _ElectSuperintendentMail = ""
                            _SummaryNoticeVessel = False
                            _SummaryWeeksNumber = 1
                            _SummaryWeekDay = "Monday"
                            _IsSummaryGenerated = False
                            _SummaryGeneratedDate = Today()
                            _IsSummaryWO = True
                            _IsSummaryRO = False
                            _IsSummaryReports = True
                            ' Recomputed from the defaults: IsSummaryGenerated False, one week,
                            ' "Monday". The due date becomes the next Monday counted from today,
                            ' and today itself counts if it is a Monday.
                            SetSummaryDueDate()
                        End Try
                    Else
                        ' No row for this owner. The owner is replaced by the marker "ERRO-0000",
                        ' and every property gets the same defaults as the empty-owner branch,
                        ' while ConnectionString keeps the value assigned earlier.
                        _DBOwner = "ERRO-0000"
                        _DBSystem = ""
                        _SyncState = False
                        _SyncUser = ""
                        _DBVersion = "2.0"
                        ' Uses the same conversion as for a real row, so DBMainVersion agrees with
                        ' "2.0" and comes out as 2.
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        _EngineeringReportType = "Ver3"
                        _LastUpdateGenerated = 0
                        _LastUpdateLoaded = 0
                        _LastUpdateGeneratedDate = Today()
                        _LastUpdateLoadedDate = Today()
                        _IsTimetableVessel = False
                        _StandardDistance = 0.0
                        _StandardTime = 0.0
                        _StandardDistancePercent = 0
                        _StandardTimePercent = 0
                        _AEHFOConsumption = 0.0
                        _BHFOConsumption = 0.0
                        _AEHPowerGeneration = 0.0
                        _SGHPowerGeneration = 0.0
                        _StandardRevolutions = 0.0
                        _IsStandardRevolutions = False
                        _IsStandardFuelIndex = False
                        _IsStandardSlip = False
                        _IsStandardFreeVolume = False
                        _DBLanguage = "Polish"
                        _IsSummary = True
                        _TechSuperintendentItemStamp = ""
                        _TechSuperintendentMail = ""
                        _ElectSuperintendentItemStamp = ""
                        _ElectSuperintendentMail = ""
                        _SummaryNoticeVessel = False
                        _SummaryWeeksNumber = 1
                        _SummaryWeekDay = "Monday"
                        _IsSummaryGenerated = False
                        _SummaryGeneratedDate = Today()
                        _IsSummaryWO = True
                        _IsSummaryRO = False
                        _IsSummaryReports = True
                        SetSummaryDueDate()
                    End If
                    ' Reached only on success. The catch closes the connection itself, because
                    ' these two lines are skipped after an exception.
                    Reader.Close()
                    Connection.Close()
                Catch ex As Exception
                    Connection.Close()
                    ' The exception text is shown in a DevExpress dialog titled "Info", and the
                    ' constructor still completes, so the caller gets an object whose fields may
                    ' be only partly loaded.
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty or Nothing owner: no query runs, and the object receives the same defaults as
            ' a missing row.
            _DBOwner = "ERRO-0000"
            _DBSystem = ""
            _SyncState = False
            _SyncUser = ""
            _DBVersion = "2.0"
            _DBMainVersion = Int(StrToSng(_DBVersion))
            _EngineeringReportType = "Ver3"
            _LastUpdateGenerated = 0
            _LastUpdateLoaded = 0
            _LastUpdateGeneratedDate = Today()
            _LastUpdateLoadedDate = Today()
            _IsTimetableVessel = False
            _StandardDistance = 0.0
            _StandardTime = 0.0
            _StandardDistancePercent = 0
            _StandardTimePercent = 0
            _AEHFOConsumption = 0.0
            _BHFOConsumption = 0.0
            _AEHPowerGeneration = 0.0
            _SGHPowerGeneration = 0.0
            _StandardRevolutions = 0.0
            _IsStandardRevolutions = False
            _IsStandardFuelIndex = False
            _IsStandardSlip = False
            _IsStandardFreeVolume = False
            _DBLanguage = "Polish"
            _IsSummary = True
            _TechSuperintendentItemStamp = ""
            _TechSuperintendentMail = ""
            _ElectSuperintendentItemStamp = ""
            _ElectSuperintendentMail = ""
            _SummaryNoticeVessel = False
            _SummaryWeeksNumber = 1
            _SummaryWeekDay = "Monday"
            _IsSummaryGenerated = False
            _SummaryGeneratedDate = Today()
            _IsSummaryWO = True
            _IsSummaryRO = False
            _IsSummaryReports = True
            SetSummaryDueDate()
            ' The connection string is kept even here. A later UpdateEdit therefore queries for
            ' the owner "ERRO-0000" and returns -2 unless such a row exists.
            _ConnectionString = VesselConnectionString
        End If
    End Sub
    ''' <summary>
    ''' Returns "Ver4" when ERReportItems has at least one row and "Ver3" otherwise. An empty
    ''' connection string, an empty table or any database error (for example, a table that does not
    ''' exist) all give "Ver3", so callers never see an exception from here.
    ''' </summary>
    Private Function funGetEngineeringReportType() As String
        Dim Result = "Ver3"
        If _ConnectionString <> "" Then
            Dim ConnectionSting As String = _ConnectionString
            ' Opens its own connection, because the caller still has a reader open on its
            ' connection.
            Dim Connection = New SqlClient.SqlConnection(ConnectionSting)
            ' Only the presence of a first row matters; the value of the selected column is never
            ' read.
            Dim SQLCmd As String = "SELECT ERR_DRNumber FROM ERReportItems"
            Dim Command = New SqlClient.SqlCommand(SQLCmd, Connection)
            Try
                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                If Reader.Read() Then
                    Result = "Ver4"
                Else
                    Result = "Ver3"
                End If
                Reader.Close()
                Connection.Close()
            Catch ex As Exception
                ' Errors give "Ver3" silently, with no message box, unlike the Status reads.
                Connection.Close()
                Result = "Ver3"
            End Try
        Else
            Result = "Ver3"
        End If
        Return Result
    End Function
#End Region

#Region "Load"
    ''' <summary>
    ''' The same read as the constructor, used to point an existing instance at another owner or
    ''' connection. Fields a branch does not touch keep their previous values: with a non-empty
    ''' owner and an empty connection string, only DBOwner and ConnectionString change, and
    ''' everything else stays from the earlier load.
    ''' </summary>
    Public Sub Load(DBOwner As String, VesselConnectionString As String)
        If DBOwner <> "" Then
            _DBOwner = DBOwner
            ' Replaced before the test, so an empty argument clears the stored connection, and
            ' later UpdateEdit calls return -4.
            _ConnectionString = VesselConnectionString
            If ConnectionString <> "" Then
                Dim ConnectionSting As String = _ConnectionString
                Dim Connection = New SqlClient.SqlConnection(ConnectionSting)
                Dim SQLCmd As String = "SELECT * FROM Status WHERE DBOwner=@DBOwner"
                Dim Command = New SqlClient.SqlCommand(SQLCmd, Connection)
                Command.Parameters.AddWithValue("@DBOwner", _DBOwner)
                Try
                    ' A new connection is opened on every call; nothing from an earlier load is
                    ' reused except the fields themselves.
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    If Reader.Read() Then
                        If Reader("DBSystem") Is DBNull.Value Then
                            _DBSystem = ""
                        Else
                            _DBSystem = Reader("DBSystem").ToString()
                        End If
                        If Reader("SyncState") Is DBNull.Value Then
                            _SyncState = False
                        Else
                            _SyncState = Reader("SyncState")
                        End If
                        If Reader("SyncUser") Is DBNull.Value Then
                            _SyncUser = ""
                        Else
                            _SyncUser = Reader("SyncUser").ToString()
                        End If
                        If Reader("DBVersion") Is DBNull.Value Then
                            _DBVersion = "2.0"
                        Else
                            _DBVersion = Reader("DBVersion").ToString()
                        End If
                        ' Recomputed on every load, so a DBVersion changed in the table since the
                        ' last read can switch the report type.
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        ' The same threshold of 4 as in the constructor decides whether the second
                        ' query runs.
                        If _DBMainVersion >= 4 Then
                            _EngineeringReportType = funGetEngineeringReportType()
                        Else
                            _EngineeringReportType = "Ver3"
                        End If
                        ' The counters are grouped exactly as in the constructor, with the same
                        ' fallback of 0.
                        Try
                            If Reader("LastUpdateGenerated") Is DBNull.Value Then
                                _LastUpdateGenerated = 0
                            Else
                                _LastUpdateGenerated = Reader("LastUpdateGenerated")
                            End If
                            If Reader("LastUpdateLoaded") Is DBNull.Value Then
                                _LastUpdateLoaded = 0
                            Else
                                _LastUpdateLoaded = Reader("LastUpdateLoaded")
                            End If
                        Catch ex As Exception
                            _LastUpdateGenerated = 0
                            _LastUpdateLoaded = 0
                        End Try
                        ' The two dates fall back to Today() together when either fails.
                        Try
                            If Reader("Status_UpdatesGeneratedDate") Is DBNull.Value Then
                                _LastUpdateGeneratedDate = Today()
                            Else
                                _LastUpdateGeneratedDate = Reader("Status_UpdatesGeneratedDate")
                            End If
                            If Reader("Status_UpdatesLoadedDate") Is DBNull.Value Then
                                _LastUpdateLoadedDate = Today()
                            Else
                                _LastUpdateLoadedDate = Reader("Status_UpdatesLoadedDate")
                            End If
                        Catch ex As Exception
                            _LastUpdateGeneratedDate = Today()
                            _LastUpdateLoadedDate = Today()
                        End Try
                        ' The group of ten values falls back together, as in the constructor.
                        Try
                            If Reader("Status_IsTTVessel") Is DBNull.Value Then
                                _IsTimetableVessel = False
                            Else
                                _IsTimetableVessel = Reader("Status_IsTTVessel")
                            End If
                            If Reader("Status_StandardDistance") Is DBNull.Value Then
                                _StandardDistance = 0.0
                            Else
                                _StandardDistance = Reader("Status_StandardDistance")
                            End If
                            If Reader("Status_StandardTime") Is DBNull.Value Then
                                _StandardTime = 0.0
                            Else
                                _StandardTime = Reader("Status_StandardTime")
                            End If
                            If Reader("Status_StandardDPercent") Is DBNull.Value Then
                                _StandardDistancePercent = 0
                            Else
                                _StandardDistancePercent = Reader("Status_StandardDPercent")
                            End If
                            If Reader("Status_StandardTPercent") Is DBNull.Value Then
                                _StandardTimePercent = 0
                            Else
                                _StandardTimePercent = Reader("Status_StandardTPercent")
                            End If
                            If Reader("Status_AE_H_FO_Consumption") Is DBNull.Value Then
                                _AEHFOConsumption = 0.0
                            Else
                                _AEHFOConsumption = Reader("Status_AE_H_FO_Consumption")
                            End If
                            If Reader("Status_B_H_FO_Consumption") Is DBNull.Value Then
                                _BHFOConsumption = 0.0
                            Else
                                _BHFOConsumption = Reader("Status_B_H_FO_Consumption")
                            End If
                            If Reader("Status_AE_H_P_Generation") Is DBNull.Value Then
                                _AEHPowerGeneration = 0.0
                            Else
                                _AEHPowerGeneration = Reader("Status_AE_H_P_Generation")
                            End If
                            If Reader("Status_SG_H_P_Generation") Is DBNull.Value Then
                                _SGHPowerGeneration = 0.0
                            Else
                                _SGHPowerGeneration = Reader("Status_SG_H_P_Generation")
                            End If
                            If Reader("Status_StandardRevolutions") Is DBNull.Value Then
                                _StandardRevolutions = 0.0
                            Else
                                ' CInt rounding applies here as in the constructor, so the Single
                                ' field receives a whole number.
                                _StandardRevolutions = CInt(Reader("Status_StandardRevolutions"))
                            End If
                        Catch ex As Exception
                            ' This catch also clears the four IsStandard flags. The next Try reads
                            ' them again, so they stay False only if that read fails as well.
                            _IsTimetableVessel = False
                            _StandardDistance = 0.0
                            _StandardTime = 0.0
                            _StandardDistancePercent = 0
                            _StandardTimePercent = 0
                            _AEHFOConsumption = 0.0
                            _BHFOConsumption = 0.0
                            _AEHPowerGeneration = 0.0
                            _SGHPowerGeneration = 0.0
                            _StandardRevolutions = 0.0
                            _IsTimetableVessel = False
                            _StandardDistance = 0.0
                            _StandardTime = 0.0
                            _StandardDistancePercent = 0
                            _StandardTimePercent = 0
                            _AEHFOConsumption = 0.0
                            _BHFOConsumption = 0.0
                            _AEHPowerGeneration = 0.0
                            _SGHPowerGeneration = 0.0
                            _StandardRevolutions = 0.0
                            _IsStandardRevolutions = False
                            _IsStandardFuelIndex = False
                            _IsStandardSlip = False
                            _IsStandardFreeVolume = False
                        End Try
                        ' The flags are reread after the previous catch may have cleared them.
                        Try
                            If Reader("Status_IsStandardRevolutions") Is DBNull.Value Then
                                _IsStandardRevolutions = False
                            Else
                                _IsStandardRevolutions = CBool(Reader("Status_IsStandardRevolutions"))
                            End If
                            If Reader("Status_IsStandardFuelIndex") Is DBNull.Value Then
                                _IsStandardFuelIndex = False
                            Else
                                _IsStandardFuelIndex = CBool(Reader("Status_IsStandardFuelIndex"))
                            End If
                            If Reader("Status_IsStandardSlip") Is DBNull.Value Then
                                _IsStandardSlip = False
                            Else
                                _IsStandardSlip = CBool(Reader("Status_IsStandardSlip"))
                            End If
                            If Reader("Status_IsStandardFreeVolume") Is DBNull.Value Then
                                _IsStandardFreeVolume = False
                            Else
                                _IsStandardFreeVolume = CBool(Reader("Status_IsStandardFreeVolume"))
                            End If
                        Catch ex As Exception
                            _IsStandardRevolutions = False
                            _IsStandardFuelIndex = False
                            _IsStandardSlip = False
                            _IsStandardFreeVolume = False
                        End Try
                        ' The language falls back to "Polish" on DBNull or on any read error.
                        Try
                            If Reader("Status_DBLanguage") Is DBNull.Value Then
                                _DBLanguage = "Polish"
                            Else
                                _DBLanguage = Reader("Status_DBLanguage").ToString()
                            End If
                        Catch ex As Exception
                            _DBLanguage = "Polish"
                        End Try
                        ' The summary group and its due-date calculation behave as in the
                        ' constructor.
                        Try
                            If Reader("Status_IsSummary") Is DBNull.Value Then
                                _IsSummary = True
                            Else
                                _IsSummary = Reader("Status_IsSummary")
                            End If
                            If Reader("Status_TechSuperintendentItemStamp") Is DBNull.Value Then
                                _TechSuperintendentItemStamp = ""
                            Else
                                _TechSuperintendentItemStamp = Reader("Status_TechSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_TechSuperintendentMail") Is DBNull.Value Then
                                _TechSuperintendentMail = ""
                            Else
                                _TechSuperintendentMail = Reader("Status_TechSuperintendentMail").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentItemStamp") Is DBNull.Value Then
                                _ElectSuperintendentItemStamp = ""
                            Else
                                _ElectSuperintendentItemStamp = Reader("Status_ElectSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentMail") Is DBNull.Value Then
                                _ElectSuperintendentMail = ""
                            Else
                                _ElectSuperintendentMail = Reader("Status_ElectSuperintendentMail").ToString()
                            End If
                            If Reader("Status_SummaryNoticeVessel") Is DBNull.Value Then
                                _SummaryNoticeVessel = False
                            Else
                                _SummaryNoticeVessel = Reader("Status_SummaryNoticeVessel")
                            End If
                            If Reader("Status_SummaryWeeksNumber") Is DBNull.Value Then
                                _SummaryWeeksNumber = 1
                            Else
                                _SummaryWeeksNumber = Reader("Status_SummaryWeeksNumber")
                            End If
                            If Reader("Status_SummaryWeekDay") Is DBNull.Value Then
                                _SummaryWeekDay = "Monday"
                            Else
                                _SummaryWeekDay = Reader("Status_SummaryWeekDay").ToString()
                            End If
                            If Reader("Status_IsSummaryGenerated") Is DBNull.Value Then
                                _IsSummaryGenerated = False
                            Else
                                _IsSummaryGenerated = Reader("Status_IsSummaryGenerated")
                            End If
                            If Reader("Status_SummaryGeneratedDate") Is DBNull.Value Then
                                _SummaryGeneratedDate = Today()
                            Else
                                _SummaryGeneratedDate = Reader("Status_SummaryGeneratedDate")
                            End If
                            If Reader("Status_IsSummaryWO") Is DBNull.Value Then
                                _IsSummaryWO = True
                            Else
                                _IsSummaryWO = Reader("Status_IsSummaryWO")
                            End If
                            If Reader("Status_IsSummaryRO") Is DBNull.Value Then
                                _IsSummaryRO = False
                            Else
                                _IsSummaryRO = Reader("Status_IsSummaryRO")
                            End If
                            If Reader("Status_IsSummaryReports") Is DBNull.Value Then
                                _IsSummaryReports = True
                            Else
                                _IsSummaryReports = Reader("Status_IsSummaryReports")
                            End If
                            ' Runs after every summary field has been assigned from this row.
                            SetSummaryDueDate()
                        Catch ex As Exception
                            _IsSummary = True
                            _TechSuperintendentItemStamp = ""
                            _TechSuperintendentMail = ""
                            _ElectSuperintendentItemStamp = ""
                            _ElectSuperintendentMail = ""
                            _SummaryNoticeVessel = False
                            _SummaryWeeksNumber = 1
                            _SummaryWeekDay = "Monday"
                            _IsSummaryGenerated = False
                            _SummaryGeneratedDate = Today()
                            _IsSummaryWO = True
                            _IsSummaryRO = False
                            _IsSummaryReports = True
                            ' The due date is recomputed from the default summary settings: the
                            ' next Monday from today.
                            SetSummaryDueDate()
                        End Try
                    Else
                        ' No matching row: the same marker and defaults as the constructor.
                        ' ConnectionString is assigned the argument it already holds.
                        _DBOwner = "ERRO-0000"
                        _DBSystem = ""
                        _SyncState = False
                        _SyncUser = ""
                        _DBVersion = "2.0"
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        _EngineeringReportType = "Ver3"
                        _LastUpdateGenerated = 0
                        _LastUpdateLoaded = 0
                        _LastUpdateGeneratedDate = Today()
                        _LastUpdateLoadedDate = Today()
                        _IsTimetableVessel = False
                        _StandardDistance = 0.0
                        _StandardTime = 0.0
                        _StandardDistancePercent = 0
                        _StandardTimePercent = 0
                        _AEHFOConsumption = 0.0
                        _BHFOConsumption = 0.0
                        _AEHPowerGeneration = 0.0
                        _SGHPowerGeneration = 0.0
                        _StandardRevolutions = 0.0
                        _IsStandardRevolutions = False
                        _IsStandardFuelIndex = False
                        _IsStandardSlip = False
                        _IsStandardFreeVolume = False
                        _DBLanguage = "Polish"
                        _IsSummary = True
                        _TechSuperintendentItemStamp = ""
                        _TechSuperintendentMail = ""
                        _ElectSuperintendentItemStamp = ""
                        _ElectSuperintendentMail = ""
                        _SummaryNoticeVessel = False
                        _SummaryWeeksNumber = 1
                        _SummaryWeekDay = "Monday"
                        _IsSummaryGenerated = False
                        _SummaryGeneratedDate = Today()
                        _IsSummaryWO = True
                        _IsSummaryRO = False
                        _IsSummaryReports = True
                        SetSummaryDueDate()
                        _ConnectionString = VesselConnectionString
                    End If
                    Reader.Close()
                    Connection.Close()
                Catch ex As Exception
                    ' On error the dialog appears, and fields keep whatever this call and any
                    ' earlier call left in them.
                    Connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty owner: defaults plus the new connection string, so this branch also overwrites
            ' a previously stored connection.
            _DBOwner = "ERRO-0000"
            _DBSystem = ""
            _SyncState = False
            _SyncUser = ""
            _DBVersion = "2.0"
            _DBMainVersion = Int(StrToSng(_DBVersion))
            _EngineeringReportType = "Ver3"
            _LastUpdateGenerated = 0
            _LastUpdateLoaded = 0
            _LastUpdateGeneratedDate = Today()
            _LastUpdateLoadedDate = Today()
            _IsTimetableVessel = False
            _StandardDistance = 0.0
            _StandardTime = 0.0
            _StandardDistancePercent = 0
            _StandardTimePercent = 0
            _AEHFOConsumption = 0.0
            _BHFOConsumption = 0.0
            _AEHPowerGeneration = 0.0
            _SGHPowerGeneration = 0.0
            _StandardRevolutions = 0.0
            _IsStandardRevolutions = False
            _IsStandardFuelIndex = False
            _IsStandardSlip = False
            _IsStandardFreeVolume = False
            _DBLanguage = "Polish"
            _IsSummary = True
            _TechSuperintendentItemStamp = ""
            _TechSuperintendentMail = ""
            _ElectSuperintendentItemStamp = ""
            _ElectSuperintendentMail = ""
            _SummaryNoticeVessel = False
            _SummaryWeeksNumber = 1
            _SummaryWeekDay = "Monday"
            _IsSummaryGenerated = False
            _SummaryGeneratedDate = Today()
            _IsSummaryWO = True
            _IsSummaryRO = False
            _IsSummaryReports = True
            SetSummaryDueDate()
            _ConnectionString = VesselConnectionString
        End If
    End Sub
#End Region
#Region "Refresch"
    ''' <summary>
    ''' Rereads the row using the DBOwner and ConnectionString already stored and takes no
    ''' arguments, so New or Load must have set them first. After a failed load DBOwner holds
    ''' "ERRO-0000", which is not empty, so Refresh queries for that marker and normally falls back
    ''' to the defaults again.
    ''' </summary>
    Public Sub Refresh()
        If DBOwner <> "" Then
            ' An empty stored connection string makes Refresh return without changing any field.
            If ConnectionString <> "" Then
                Dim ConnectionSting As String = _ConnectionString
                Dim Connection = New SqlClient.SqlConnection(ConnectionSting)
                Dim SQLCmd As String = "SELECT * FROM Status WHERE DBOwner=@DBOwner"
                Dim Command = New SqlClient.SqlCommand(SQLCmd, Connection)
                ' Uses the stored owner, so a property set from outside takes effect on the next
                ' refresh.
                Command.Parameters.AddWithValue("@DBOwner", _DBOwner)
                Try
                    Connection.Open()
                    Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                    If Reader.Read() Then
                        If Reader("DBSystem") Is DBNull.Value Then
                            _DBSystem = ""
                        Else
                            _DBSystem = Reader("DBSystem").ToString()
                        End If
                        If Reader("SyncState") Is DBNull.Value Then
                            _SyncState = False
                        Else
                            _SyncState = Reader("SyncState")
                        End If
                        If Reader("SyncUser") Is DBNull.Value Then
                            _SyncUser = ""
                        Else
                            _SyncUser = Reader("SyncUser").ToString()
                        End If
                        If Reader("DBVersion") Is DBNull.Value Then
                            _DBVersion = "2.0"
                        Else
                            _DBVersion = Reader("DBVersion").ToString()
                        End If
                        ' Recomputed so that a version changed in the table since the last read
                        ' takes effect, including whether ERReportItems is checked.
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        If _DBMainVersion >= 4 Then
                            _EngineeringReportType = funGetEngineeringReportType()
                        Else
                            _EngineeringReportType = "Ver3"
                        End If
                        ' The groups and fallbacks below match Load one for one.
                        Try
                            If Reader("LastUpdateGenerated") Is DBNull.Value Then
                                _LastUpdateGenerated = 0
                            Else
                                _LastUpdateGenerated = Reader("LastUpdateGenerated")
                            End If
                            If Reader("LastUpdateLoaded") Is DBNull.Value Then
                                _LastUpdateLoaded = 0
                            Else
                                _LastUpdateLoaded = Reader("LastUpdateLoaded")
                            End If
                        Catch ex As Exception
                            _LastUpdateGenerated = 0
                            _LastUpdateLoaded = 0
                        End Try
                        Try
                            If Reader("Status_UpdatesGeneratedDate") Is DBNull.Value Then
                                _LastUpdateGeneratedDate = Today()
                            Else
                                _LastUpdateGeneratedDate = Reader("Status_UpdatesGeneratedDate")
                            End If
                            If Reader("Status_UpdatesLoadedDate") Is DBNull.Value Then
                                _LastUpdateLoadedDate = Today()
                            Else
                                _LastUpdateLoadedDate = Reader("Status_UpdatesLoadedDate")
                            End If
                        Catch ex As Exception
                            _LastUpdateGeneratedDate = Today()
                            _LastUpdateLoadedDate = Today()
                        End Try
                        Try
                            If Reader("Status_IsTTVessel") Is DBNull.Value Then
                                _IsTimetableVessel = False
                            Else
                                _IsTimetableVessel = Reader("Status_IsTTVessel")
                            End If
                            If Reader("Status_StandardDistance") Is DBNull.Value Then
                                _StandardDistance = 0.0
                            Else
                                _StandardDistance = Reader("Status_StandardDistance")
                            End If
                            If Reader("Status_StandardTime") Is DBNull.Value Then
                                _StandardTime = 0.0
                            Else
                                _StandardTime = Reader("Status_StandardTime")
                            End If
                            If Reader("Status_StandardDPercent") Is DBNull.Value Then
                                _StandardDistancePercent = 0
                            Else
                                _StandardDistancePercent = Reader("Status_StandardDPercent")
                            End If
                            If Reader("Status_StandardTPercent") Is DBNull.Value Then
                                _StandardTimePercent = 0
                            Else
                                _StandardTimePercent = Reader("Status_StandardTPercent")
                            End If
                            If Reader("Status_AE_H_FO_Consumption") Is DBNull.Value Then
                                _AEHFOConsumption = 0.0
                            Else
                                _AEHFOConsumption = Reader("Status_AE_H_FO_Consumption")
                            End If
                            If Reader("Status_B_H_FO_Consumption") Is DBNull.Value Then
                                _BHFOConsumption = 0.0
                            Else
                                _BHFOConsumption = Reader("Status_B_H_FO_Consumption")
                            End If
                            If Reader("Status_AE_H_P_Generation") Is DBNull.Value Then
                                _AEHPowerGeneration = 0.0
                            Else
                                _AEHPowerGeneration = Reader("Status_AE_H_P_Generation")
                            End If
                            If Reader("Status_SG_H_P_Generation") Is DBNull.Value Then
                                _SGHPowerGeneration = 0.0
                            Else
                                _SGHPowerGeneration = Reader("Status_SG_H_P_Generation")
                            End If
                            If Reader("Status_StandardRevolutions") Is DBNull.Value Then
                                _StandardRevolutions = 0.0
                            Else
                                ' Rounded through CInt, as in the other two reads.
                                _StandardRevolutions = CInt(Reader("Status_StandardRevolutions"))
                            End If
                        Catch ex As Exception
                            ' As in Load, this catch also clears the IsStandard flags before the
                            ' next group reads them again.
                            _IsTimetableVessel = False
                            _StandardDistance = 0.0
                            _StandardTime = 0.0
                            _StandardDistancePercent = 0
                            _StandardTimePercent = 0
                            _AEHFOConsumption = 0.0
                            _BHFOConsumption = 0.0
                            _AEHPowerGeneration = 0.0
                            _SGHPowerGeneration = 0.0
                            _StandardRevolutions = 0.0
                            _IsTimetableVessel = False
                            _StandardDistance = 0.0
                            _StandardTime = 0.0
                            _StandardDistancePercent = 0
                            _StandardTimePercent = 0
                            _AEHFOConsumption = 0.0
                            _BHFOConsumption = 0.0
                            _AEHPowerGeneration = 0.0
                            _SGHPowerGeneration = 0.0
                            _StandardRevolutions = 0.0
                            _IsStandardRevolutions = False
                            _IsStandardFuelIndex = False
                            _IsStandardSlip = False
                            _IsStandardFreeVolume = False
                        End Try
                        Try
                            If Reader("Status_IsStandardRevolutions") Is DBNull.Value Then
                                _IsStandardRevolutions = False
                            Else
                                _IsStandardRevolutions = CBool(Reader("Status_IsStandardRevolutions"))
                            End If
                            If Reader("Status_IsStandardFuelIndex") Is DBNull.Value Then
                                _IsStandardFuelIndex = False
                            Else
                                _IsStandardFuelIndex = CBool(Reader("Status_IsStandardFuelIndex"))
                            End If
                            If Reader("Status_IsStandardSlip") Is DBNull.Value Then
                                _IsStandardSlip = False
                            Else
                                _IsStandardSlip = CBool(Reader("Status_IsStandardSlip"))
                            End If
                            If Reader("Status_IsStandardFreeVolume") Is DBNull.Value Then
                                _IsStandardFreeVolume = False
                            Else
                                _IsStandardFreeVolume = CBool(Reader("Status_IsStandardFreeVolume"))
                            End If
                        Catch ex As Exception
                            _IsStandardRevolutions = False
                            _IsStandardFuelIndex = False
                            _IsStandardSlip = False
                            _IsStandardFreeVolume = False
                        End Try
                        Try
                            If Reader("Status_DBLanguage") Is DBNull.Value Then
                                _DBLanguage = "Polish"
                            Else
                                _DBLanguage = Reader("Status_DBLanguage").ToString()
                            End If
                        Catch ex As Exception
                            _DBLanguage = "Polish"
                        End Try
                        ' The summary group ends by deriving the due date from the refreshed
                        ' values.
                        Try
                            If Reader("Status_IsSummary") Is DBNull.Value Then
                                _IsSummary = True
                            Else
                                _IsSummary = Reader("Status_IsSummary")
                            End If
                            If Reader("Status_TechSuperintendentItemStamp") Is DBNull.Value Then
                                _TechSuperintendentItemStamp = ""
                            Else
                                _TechSuperintendentItemStamp = Reader("Status_TechSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_TechSuperintendentMail") Is DBNull.Value Then
                                _TechSuperintendentMail = ""
                            Else
                                _TechSuperintendentMail = Reader("Status_TechSuperintendentMail").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentItemStamp") Is DBNull.Value Then
                                _ElectSuperintendentItemStamp = ""
                            Else
                                _ElectSuperintendentItemStamp = Reader("Status_ElectSuperintendentItemStamp").ToString()
                            End If
                            If Reader("Status_ElectSuperintendentMail") Is DBNull.Value Then
                                _ElectSuperintendentMail = ""
                            Else
                                _ElectSuperintendentMail = Reader("Status_ElectSuperintendentMail").ToString()
                            End If
                            If Reader("Status_SummaryNoticeVessel") Is DBNull.Value Then
                                _SummaryNoticeVessel = False
                            Else
                                _SummaryNoticeVessel = Reader("Status_SummaryNoticeVessel")
                            End If
                            If Reader("Status_SummaryWeeksNumber") Is DBNull.Value Then
                                _SummaryWeeksNumber = 1
                            Else
                                _SummaryWeeksNumber = Reader("Status_SummaryWeeksNumber")
                            End If
                            If Reader("Status_SummaryWeekDay") Is DBNull.Value Then
                                _SummaryWeekDay = "Monday"
                            Else
                                _SummaryWeekDay = Reader("Status_SummaryWeekDay").ToString()
                            End If
                            If Reader("Status_IsSummaryGenerated") Is DBNull.Value Then
                                _IsSummaryGenerated = False
                            Else
                                _IsSummaryGenerated = Reader("Status_IsSummaryGenerated")
                            End If
                            If Reader("Status_SummaryGeneratedDate") Is DBNull.Value Then
                                _SummaryGeneratedDate = Today()
                            Else
                                _SummaryGeneratedDate = Reader("Status_SummaryGeneratedDate")
                            End If
                            If Reader("Status_IsSummaryWO") Is DBNull.Value Then
                                _IsSummaryWO = True
                            Else
                                _IsSummaryWO = Reader("Status_IsSummaryWO")
                            End If
                            If Reader("Status_IsSummaryRO") Is DBNull.Value Then
                                _IsSummaryRO = False
                            Else
                                _IsSummaryRO = Reader("Status_IsSummaryRO")
                            End If
                            If Reader("Status_IsSummaryReports") Is DBNull.Value Then
                                _IsSummaryReports = True
                            Else
                                _IsSummaryReports = Reader("Status_IsSummaryReports")
                            End If
                            ' Runs inside the Try, so a failed summary read still ends with a
                            ' recomputed date from the catch.
                            SetSummaryDueDate()
                        Catch ex As Exception
                            _IsSummary = True
                            _TechSuperintendentItemStamp = ""
                            _TechSuperintendentMail = ""
                            _ElectSuperintendentItemStamp = ""
                            _ElectSuperintendentMail = ""
                            _SummaryNoticeVessel = False
                            _SummaryWeeksNumber = 1
                            _SummaryWeekDay = "Monday"
                            _IsSummaryGenerated = False
                            _SummaryGeneratedDate = Today()
                            _IsSummaryWO = True
                            _IsSummaryRO = False
                            _IsSummaryReports = True
                            SetSummaryDueDate()
                        End Try
                    Else
                        ' Here too the owner becomes the marker. If the row was deleted since the
                        ' last read, this object returns to its default state, and later refreshes
                        ' keep searching for the marker.
                        _DBOwner = "ERRO-0000"
                        _DBSystem = ""
                        _SyncState = False
                        _SyncUser = ""
                        _DBVersion = "2.0"
                        _DBMainVersion = Int(StrToSng(_DBVersion))
                        _EngineeringReportType = "Ver3"
                        _LastUpdateGenerated = 0
                        _LastUpdateLoaded = 0
                        _LastUpdateGeneratedDate = Today()
                        _LastUpdateLoadedDate = Today()
                        _IsTimetableVessel = False
                        _StandardDistance = 0.0
                        _StandardTime = 0.0
                        _StandardDistancePercent = 0
                        _StandardTimePercent = 0
                        _AEHFOConsumption = 0.0
                        _BHFOConsumption = 0.0
                        _AEHPowerGeneration = 0.0
                        _SGHPowerGeneration = 0.0
                        _StandardRevolutions = 0.0
                        _IsStandardRevolutions = False
                        _IsStandardFuelIndex = False
                        _IsStandardSlip = False
                        _IsStandardFreeVolume = False
                        _DBLanguage = "Polish"
                        _IsSummary = True
                        _TechSuperintendentItemStamp = ""
                        _TechSuperintendentMail = ""
                        _ElectSuperintendentItemStamp = ""
                        _ElectSuperintendentMail = ""
                        _SummaryNoticeVessel = False
                        _SummaryWeeksNumber = 1
                        _SummaryWeekDay = "Monday"
                        _IsSummaryGenerated = False
                        _SummaryGeneratedDate = Today()
                        _IsSummaryWO = True
                        _IsSummaryRO = False
                        _IsSummaryReports = True
                        SetSummaryDueDate()
                    End If
                    Reader.Close()
                    Connection.Close()
                Catch ex As Exception
                    Connection.Close()
                    XtraMessageBox.Show(ex.Message.ToString(), "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Else
            ' Empty owner: defaults only. Unlike New and Load, ConnectionString is not touched.
            _DBOwner = "ERRO-0000"
            _DBSystem = ""
            _SyncState = False
            _SyncUser = ""
            _DBVersion = "2.0"
            _DBMainVersion = Int(StrToSng(_DBVersion))
            _EngineeringReportType = "Ver3"
            _LastUpdateGenerated = 0
            _LastUpdateLoaded = 0
            _LastUpdateGeneratedDate = Today()
            _LastUpdateLoadedDate = Today()
            _IsTimetableVessel = False
            _StandardDistance = 0.0
            _StandardTime = 0.0
            _StandardDistancePercent = 0
            _StandardTimePercent = 0
            _AEHFOConsumption = 0.0
            _BHFOConsumption = 0.0
            _AEHPowerGeneration = 0.0
            _SGHPowerGeneration = 0.0
            _StandardRevolutions = 0.0
            _IsStandardRevolutions = False
            _IsStandardFuelIndex = False
            _IsStandardSlip = False
            _IsStandardFreeVolume = False
            _DBLanguage = "Polish"
            _IsSummary = True
            _TechSuperintendentItemStamp = ""
            _TechSuperintendentMail = ""
            _ElectSuperintendentItemStamp = ""
            _ElectSuperintendentMail = ""
            _SummaryNoticeVessel = False
            _SummaryWeeksNumber = 1
            _SummaryWeekDay = "Monday"
            _IsSummaryGenerated = False
            _SummaryGeneratedDate = Today()
            _IsSummaryWO = True
            _IsSummaryRO = False
            _IsSummaryReports = True
            SetSummaryDueDate()
        End If
    End Sub
#End Region
#Region "Database"
    ''' <summary>
    ''' Writes the in-memory properties back to the existing Status row for DBOwner and returns the
    ''' row count from ExecuteNonQuery; it never inserts. Other results are -2 when no row matches,
    ''' -3 after an exception (with a message box) and -4 when no connection string is stored.
    ''' </summary>
    Public Function UpdateEdit() As Integer
        Dim Result As Integer
        ' An empty connection string skips all database work and returns -4.
        If _ConnectionString <> "" Then
            Dim ConnectionSting As String = _ConnectionString
            Dim Connection = New SqlClient.SqlConnection(ConnectionSting)
            Dim SQLCmd As String = "SELECT * FROM Status WHERE DBOwner=@DBOwner"
            Dim Command = New SqlClient.SqlCommand(SQLCmd, Connection)
            ' The same owner lookup as the reads, used only as an existence check.
            Command.Parameters.AddWithValue("@DBOwner", _DBOwner)
            Try
                Connection.Open()
                Dim Reader As SqlClient.SqlDataReader = Command.ExecuteReader()
                If Reader.Read() Then
                    ' The reader has to close before Command2 runs on the same connection, because
                    ' a SqlConnection without multiple active result sets refuses a second command
                    ' while a reader is open.
                    Reader.Close()
                    ' Matches the version string from the last read exactly, and each later case
                    ' writes a superset of the earlier columns. 3.0 writes the seven base columns,
                    ' 3.1 adds the standard values, 4.0 and 4.1 add the IsStandard flags, 4.3 to
                    ' 8.0 the two update dates, 8.1 to 9.2 the language, and 10.0 and 10.1 the
                    ' summary fields. An unlisted version such as "2.0" or "4.2" keeps the SELECT
                    ' text, so ExecuteNonQuery returns -1 and nothing is written.
                    Select Case _DBVersion
                        Case "3.0"
                            ' DBOwner is both set and matched through the same parameter, so the
                            ' row's key keeps its value.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded WHERE DBOwner=@DBOwner"
                        Case "3.1"
                            ' Adds the ten standard-value columns, matching the group that the
                            ' reads load together.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions WHERE DBOwner=@DBOwner"
                        Case "4.0"
                            ' Adds the four IsStandard flag columns.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions, Status_IsStandardRevolutions=@Status_IsStandardRevolutions, Status_IsStandardFuelIndex=@Status_IsStandardFuelIndex, Status_IsStandardSlip=@Status_IsStandardSlip, Status_IsStandardFreeVolume=@Status_IsStandardFreeVolume WHERE DBOwner=@DBOwner"
                        Case "4.1"
                            ' Same text as the 4.0 statement.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions, Status_IsStandardRevolutions=@Status_IsStandardRevolutions, Status_IsStandardFuelIndex=@Status_IsStandardFuelIndex, Status_IsStandardSlip=@Status_IsStandardSlip, Status_IsStandardFreeVolume=@Status_IsStandardFreeVolume WHERE DBOwner=@DBOwner"
                        Case "4.3", "5.0", "5.1", "5.2", "5.3", "5.4", "5.5", "5.6", "5.7", "5.8", "6.0", "6.1", "6.2", "6.3", "6.4", "6.5", "6.6", "6.7", "7.0", "7.1", "7.2", "8.0"
                            ' From here on, the Status_UpdatesGeneratedDate and
                            ' Status_UpdatesLoadedDate columns are filled from parameters named
                            ' after the properties, not after the columns.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions, Status_IsStandardRevolutions=@Status_IsStandardRevolutions, Status_IsStandardFuelIndex=@Status_IsStandardFuelIndex, Status_IsStandardSlip=@Status_IsStandardSlip, Status_IsStandardFreeVolume=@Status_IsStandardFreeVolume, Status_UpdatesGeneratedDate=@LastUpdateGeneratedDate, Status_UpdatesLoadedDate=@LastUpdateLoadedDate WHERE DBOwner=@DBOwner"
                        Case "8.1", "8.2", "9.0", "9.1", "9.2"
                            ' Adds Status_DBLanguage.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions, Status_IsStandardRevolutions=@Status_IsStandardRevolutions, Status_IsStandardFuelIndex=@Status_IsStandardFuelIndex, Status_IsStandardSlip=@Status_IsStandardSlip, Status_IsStandardFreeVolume=@Status_IsStandardFreeVolume, Status_UpdatesGeneratedDate=@LastUpdateGeneratedDate, Status_UpdatesLoadedDate=@LastUpdateLoadedDate, Status_DBLanguage=@Status_DBLanguage WHERE DBOwner=@DBOwner"
                        Case "10.0", "10.1"
                            ' Adds the summary columns, Status_SummaryGeneratedDate among them.
                            ' SummaryDueDate has no column and is never saved.
                            SQLCmd = "UPDATE Status SET DBOwner=@DBOwner, DBSystem=@DBSystem, SyncState=@SyncState, SyncUser=@SyncUser, DBVersion=@DBVersion, LastUpdateGenerated=@LastUpdateGenerated, LastUpdateLoaded=@LastUpdateLoaded, Status_IsTTVessel=@Status_IsTTVessel, Status_StandardDistance=@Status_StandardDistance, Status_StandardTime=@Status_StandardTime, Status_StandardDPercent=@Status_StandardDPercent, Status_StandardTPercent=@Status_StandardTPercent, Status_AE_H_FO_Consumption=@Status_AE_H_FO_Consumption, Status_B_H_FO_Consumption=@Status_B_H_FO_Consumption, Status_AE_H_P_Generation=@Status_AE_H_P_Generation, Status_SG_H_P_Generation=@Status_SG_H_P_Generation, Status_StandardRevolutions=@Status_StandardRevolutions, Status_IsStandardRevolutions=@Status_IsStandardRevolutions, Status_IsStandardFuelIndex=@Status_IsStandardFuelIndex, Status_IsStandardSlip=@Status_IsStandardSlip, Status_IsStandardFreeVolume=@Status_IsStandardFreeVolume, Status_UpdatesGeneratedDate=@LastUpdateGeneratedDate, Status_UpdatesLoadedDate=@LastUpdateLoadedDate, Status_DBLanguage=@Status_DBLanguage, Status_IsSummary=@Status_IsSummary, Status_TechSuperintendentItemStamp=@Status_TechSuperintendentItemStamp, Status_TechSuperintendentMail=@Status_TechSuperintendentMail, Status_ElectSuperintendentItemStamp=@Status_ElectSuperintendentItemStamp, Status_ElectSuperintendentMail=@Status_ElectSuperintendentMail, Status_SummaryNoticeVessel=@Status_SummaryNoticeVessel, Status_SummaryWeeksNumber=@Status_SummaryWeeksNumber, Status_SummaryWeekDay=@Status_SummaryWeekDay, Status_IsSummaryGenerated=@Status_IsSummaryGenerated, Status_SummaryGeneratedDate=@Status_SummaryGeneratedDate, Status_IsSummaryWO=@Status_IsSummaryWO, Status_IsSummaryRO=@Status_IsSummaryRO, Status_IsSummaryReports=@Status_IsSummaryReports WHERE DBOwner=@DBOwner"
                    End Select
                    ' Created on the connection that is still open, now that the reader has
                    ' closed.
                    Dim Command2 = New SqlClient.SqlCommand(SQLCmd, Connection)
                    ' All parameters are added whatever statement was chosen, so one list serves
                    ' every version, and those the text does not mention go unused. AddWithValue
                    ' infers each SQL type from the .NET value: Boolean as bit, Single as real,
                    ' Date as datetime, String as nvarchar.
                    Command2.Parameters.AddWithValue("@DBOwner", _DBOwner)
                    Command2.Parameters.AddWithValue("@DBSystem", _DBSystem)
                    Command2.Parameters.AddWithValue("@SyncState", _SyncState)
                    Command2.Parameters.AddWithValue("@SyncUser", _SyncUser)
                    Command2.Parameters.AddWithValue("@DBVersion", _DBVersion)
                    Command2.Parameters.AddWithValue("@LastUpdateGenerated", _LastUpdateGenerated)
                    Command2.Parameters.AddWithValue("@LastUpdateLoaded", _LastUpdateLoaded)
                    ' The parameter names are the property names; the statements map them onto the
                    ' Status_Updates... columns.
                    Command2.Parameters.AddWithValue("@LastUpdateGeneratedDate", _LastUpdateGeneratedDate)
                    Command2.Parameters.AddWithValue("@LastUpdateLoadedDate", _LastUpdateLoadedDate)
                    Command2.Parameters.AddWithValue("@Status_IsTTVessel", _IsTimetableVessel)
                    Command2.Parameters.AddWithValue("@Status_StandardDistance", _StandardDistance)
                    Command2.Parameters.AddWithValue("@Status_StandardTime", _StandardTime)
                    Command2.Parameters.AddWithValue("@Status_StandardDPercent", _StandardDistancePercent)
                    Command2.Parameters.AddWithValue("@Status_StandardTPercent", _StandardTimePercent)
                    Command2.Parameters.AddWithValue("@Status_AE_H_FO_Consumption", _AEHFOConsumption)
                    Command2.Parameters.AddWithValue("@Status_B_H_FO_Consumption", _BHFOConsumption)
                    Command2.Parameters.AddWithValue("@Status_AE_H_P_Generation", _AEHPowerGeneration)
                    Command2.Parameters.AddWithValue("@Status_SG_H_P_Generation", _SGHPowerGeneration)
                    ' Sent as real; its value is whole after any load because of the CInt rounding
                    ' on read.
                    Command2.Parameters.AddWithValue("@Status_StandardRevolutions", _StandardRevolutions)
                    Command2.Parameters.AddWithValue("@Status_IsStandardRevolutions", _IsStandardRevolutions)
                    Command2.Parameters.AddWithValue("@Status_IsStandardFuelIndex", _IsStandardFuelIndex)
                    Command2.Parameters.AddWithValue("@Status_IsStandardSlip", _IsStandardSlip)
                    Command2.Parameters.AddWithValue("@Status_IsStandardFreeVolume", _IsStandardFreeVolume)
                    Command2.Parameters.AddWithValue("@Status_DBLanguage", _DBLanguage)
                    Command2.Parameters.AddWithValue("@Status_IsSummary", _IsSummary)
                    Command2.Parameters.AddWithValue("@Status_TechSuperintendentItemStamp", _TechSuperintendentItemStamp)
                    Command2.Parameters.AddWithValue("@Status_TechSuperintendentMail", _TechSuperintendentMail)
                    Command2.Parameters.AddWithValue("@Status_ElectSuperintendentItemStamp", _ElectSuperintendentItemStamp)
                    Command2.Parameters.AddWithValue("@Status_ElectSuperintendentMail", _ElectSuperintendentMail)
                    Command2.Parameters.AddWithValue("@Status_SummaryNoticeVessel", _SummaryNoticeVessel)
                    Command2.Parameters.AddWithValue("@Status_SummaryWeeksNumber", _SummaryWeeksNumber)
                    Command2.Parameters.AddWithValue("@Status_SummaryWeekDay", _SummaryWeekDay)
                    Command2.Parameters.AddWithValue("@Status_IsSummaryGenerated", _IsSummaryGenerated)
                    ' The stored generated date is written back; the derived due date is not.
                    Command2.Parameters.AddWithValue("@Status_SummaryGeneratedDate", _SummaryGeneratedDate)
                    Command2.Parameters.AddWithValue("@Status_IsSummaryWO", _IsSummaryWO)
                    Command2.Parameters.AddWithValue("@Status_IsSummaryRO", _IsSummaryRO)
                    Command2.Parameters.AddWithValue("@Status_IsSummaryReports", _IsSummaryReports)
                    ' The number of rows updated, normally 1 because the WHERE matches one owner,
                    ' and more if several rows share the owner. It is -1 when the SELECT text was
                    ' kept.
                    Dim xx As Integer = Command2.ExecuteNonQuery()
                    Connection.Close()
                    Result = xx
                Else
                    ' No row for the owner, such as "ERRO-0000" after a failed load: nothing is
                    ' written and -2 is returned.
                    Reader.Close()
                    Connection.Close()
                    Result = -2
                End If
            Catch ex As Exception
                ' -3 for any database error. The dialog title names the method, so the user can
                ' see which call failed.
                Connection.Close()
                Result = -3
                XtraMessageBox.Show(ex.Message.ToString(), "clsStatusVessel_UpdateEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Result = -4
        End If
        Return Result
    End Function
#End Region
#Region "Functions"
    ''' <summary>
    ''' Builds the maintenance summary report for the vessel, exports it as a PDF into the folder
    ''' held at VesselPathCollection index 5, and mails it to the technical or electric recipient
    ''' loaded from Status. Returns 0 when sent, -1 for an empty recipient, -2 for an empty vessel
    ''' address, -3 when SMTP sending fails, and 1 when anything before the send throws, such as a
    ''' malformed address or a failed export.
    ''' </summary>
    Public Function SendEmailSummary(SuperintendentType As String, Vessel As clsVessel) As Integer
        Dim Result As Integer = 0
        Dim PdfFileName As String = ""
        Dim vtoMailAddress As String = ""
        Dim vfromMailAddress As String = ""
        ' Only "Technical" and "Electric" select a recipient. Any other value leaves it empty, and
        ' the call returns -1 without building the report.
        Select Case SuperintendentType
            Case "Technical"
                vtoMailAddress = _TechSuperintendentMail
            Case "Electric"
                vtoMailAddress = _ElectSuperintendentMail
        End Select
        ' VesselMailAddress is required and serves only as the CC address, while the From address
        ' comes from VoyagerMailAddress.
        vfromMailAddress = Vessel.VesselMailAddress
        Try
            If vtoMailAddress <> "" Then
                If vfromMailAddress <> "" Then
                    'I step: receiver's mail prepare
                    Dim transmitter As New Net.Mail.SmtpClient(Vessel.VoyagerSMTPServer, 25)
                    ' Login and password come from the vessel object and are sent only when the
                    ' server asks for authentication.
                    transmitter.Credentials = New Net.NetworkCredential(Vessel.VoyagerMailLogin, Vessel.VoyagerMailPassword)
                    ' With EnableSsl, SmtpClient upgrades the connection through STARTTLS, and
                    ' Send fails if the server does not offer it.
                    transmitter.EnableSsl = True
                    'receiver's mail address
                    Dim address As New System.Net.Mail.MailAddress(vtoMailAddress)
                    Dim message As New Net.Mail.MailMessage()
                    'sender's mail address
                    message.From = New Net.Mail.MailAddress(Vessel.VoyagerMailAddress)
                    'add receiver's mail-address 'To'
                    message.To.Add(address)
                    'add receiver's mail-address 'CC'
                    If _SummaryNoticeVessel Then
                        ' The CC address goes through the same parsing, so a malformed vessel
                        ' address also ends in result 1.
                        Dim CCAddress As New System.Net.Mail.MailAddress(vfromMailAddress)
                        message.CC.Add(CCAddress)
                    End If
                    'send user's mail as plain text
                    message.IsBodyHtml = False
                    ' The report gets the vessel, the current application user from frmZALVINIA
                    ' and the superintendent type. CreateDocument renders its pages before the
                    ' export and before the report's InitialDate and FinalDate are used in the
                    ' names.
                    Dim Vessel_Report As New repMaintenanceSummary(Vessel, frmZALVINIA.ZALVINIA.User, SuperintendentType)
                    Vessel_Report.CreateDocument()
                    ' Slashes in the short dates become hyphens because "/" cannot appear in a
                    ' file name; other culture-specific separators pass through unchanged. For
                    ' example, prefix "V1" with type "Technical" gives "V1-Maintenance summary
                    ' Technical <start> to <end>.pdf".
                    PdfFileName = Vessel.VesselPrefix & "-Maintenance summary " & SuperintendentType & " " & Vessel_Report.InitialDate.ToShortDateString().Replace("/", "-") & " to " & Vessel_Report.FinalDate.ToShortDateString().Replace("/", "-") & ".pdf"
                    ' The path and file name are concatenated directly, so the folder path must
                    ' already end with a separator. The PDF stays in that folder after the mail is
                    ' sent.
                    Vessel_Report.ExportToPdf(Vessel.VesselPaths.VesselPathCollection(5).Path & PdfFileName, Nothing)
                    'message's subject
                    message.Subject = Vessel.VesselName & " - Maintenance summary " & SuperintendentType & " " & Vessel_Report.InitialDate.ToShortDateString() & " to " & Vessel_Report.FinalDate.ToShortDateString()
                    'send part 'message' as Text
                    message.Body = "VOYAGER message - do not respond." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Maintenance summary ready to review." & Chr(13) & Chr(10) & "Summary contains information about:" & Chr(13) & Chr(10) & "1]  Overdue jobs devided to categories" & Chr(13) & Chr(10) & "2]  Not active jobs - quantity and list" & Chr(13) & Chr(10) & "3]  Rescheduled jobs - quantity and list" & Chr(13) & Chr(10) & "4]  Jobs and Work Orders reports - quantity and list" & Chr(13) & Chr(10) & "5]  Active Work Orders - quantity and list" & Chr(13) & Chr(10) & "6]  Active Requisition Orders - quantity and list" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "see enclosed file"
                    '--- Attachments-----------------------
                    If System.IO.File.Exists(Vessel.VesselPaths.VesselPathCollection(5).Path & PdfFileName) = True Then
                        ' The file is attached only when the export actually produced it at the
                        ' computed path.
                        Dim attachment As System.Net.Mail.Attachment
                        attachment = New System.Net.Mail.Attachment(Vessel.VesselPaths.VesselPathCollection(5).Path & PdfFileName)
                        message.Attachments.Add(attachment)
                    Else
                        ' Without the file, a notice is appended to the body and the mail is still
                        ' sent, so the caller still gets 0 on success.
                        message.Body = message.Body & Chr(13) & Chr(10) & "Enclosed file not found during mail generation!"
                    End If
                    Try
                        ' Send failures are kept apart from preparation failures: this inner catch
                        ' gives -3, while a throw before this point reaches the outer catch and
                        ' gives 1.
                        transmitter.Send(message)
                        Result = 0
                    Catch ex As Exception
                        Result = -3
                    Finally
                        ' Disposing the message also disposes its attachments, which releases the
                        ' handle on the PDF. The client is disposed as well, so each call builds a
                        ' new one.
                        message.Dispose()
                        transmitter.Dispose()
                    End Try
                Else
                    'error - can't get vessel address email
                    Result = -2
                End If
            Else
                'error can't get notice address email
                Result = -1
            End If
        Catch ex As Exception
            ' Result is still 0 when preparation throws, so this gives 1. Because the value is
            ' incremented rather than set, an exception from the Dispose calls after a send turns
            ' 0 into 1 and -3 into -2.
            Result = Result + 1
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Finds the day named by SummaryWeekDay inside the last of SummaryWeeksNumber seven-day
    ''' windows. It counts from the generated date, excluded, when IsSummaryGenerated is True, and
    ''' from today, included, when False. Callers run it after every load so the due date follows
    ''' the stored settings.
    ''' </summary>
    Public Sub SetSummaryDueDate()
        Dim x As Integer = 0
        ' Both branches use the same nested loop and differ only in the base date and the starting
        ' offset.
        Select Case _IsSummaryGenerated
            Case True
                ' Offsets start at 1, so the generated date itself can never be the due date.
                x = 0
                ' Offsets 1 to 7N are visited, but a date counts only in the last window, offsets
                ' 7(N-1)+1 to 7N. Example: generated on a Wednesday with N = 2 and day "Monday":
                ' offsets 8 to 14 are checked, Monday falls at 12, so the due date is the
                ' generated date plus 12 days.
                For i = 1 To _SummaryWeeksNumber
                    For days = 0 To 6
                        x = x + 1
                        Dim YY As Date = _SummaryGeneratedDate.AddDays(x)
                        ' Any seven consecutive offsets contain each weekday exactly once, so a
                        ' valid day name always matches once in the last window.
                        If i = _SummaryWeeksNumber And YY.DayOfWeek.ToString = _SummaryWeekDay Then
                            _SummaryDueDate = YY
                            ' Exit For leaves only the inner loop. That is already the last outer
                            ' pass, because i equals SummaryWeeksNumber, so nothing later
                            ' overwrites the match.
                            Exit For
                        End If
                    Next
                Next
            Case False
                ' Starting at -1 makes the first offset 0, so the window is 7(N-1) to 7N-1 and
                ' today itself can be the due date. Example: today is a Monday and the day is
                ' "Monday": N = 1 gives today, N = 2 gives today plus 7.
                x = -1
                For i = 1 To _SummaryWeeksNumber
                    For days = 0 To 6
                        x = x + 1
                        ' Today() has no time part, so the due date is midnight of the matching
                        ' day.
                        Dim YY As Date = Today().AddDays(x)
                        If i = _SummaryWeeksNumber And YY.DayOfWeek.ToString = _SummaryWeekDay Then
                            _SummaryDueDate = YY
                            Exit For
                        End If
                    Next
                Next
        End Select
    End Sub
#End Region
#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call; nothing else in the class reads it.
    ''' </summary>
    Private disposedValue As Boolean = False ' Aby wykryć nadmiarowe wywołania

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The guarded block is empty because the class keeps no connection, reader or mail client
        ' as a field, so there is nothing to release.
        If Not Me.disposedValue Then
        End If
        ' Set whether or not the block above ran, so repeated calls have no further effect.
        Me.disposedValue = True
    End Sub

    ' Kod dodany przez program Visual Basic, aby prawidłowo zaimplementować wzorzec Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Nie zmieniaj tego kodu. Umieść kod czyszczenia w metodzie Dispose(disposing As Boolean).
        Dispose(True)
        ' Tells the garbage collector to skip finalization. The class declares no Finalize method,
        ' so this has no further effect.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
