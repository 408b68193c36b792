' Models one item on an engine report: a code built from the engine name, item type and counts,
' its place on a diagram (block, arrow, X/Y) and its maintenance progress taken from a linked job.
' The first constructor builds a new item from parts with a fresh stamp. The second loads a row
' from ERItems by item code, or falls back to a blank common item when the code is empty or no row
' matches. Both constructors decode the code with funSetCylinderCount and funSetEngineBlockNumber,
' then call procGetComponentData for run hours and the localized name, and only then read the job,
' so that PercentGone can use those run hours. UpdateNew writes the item to ERItems once, keyed by
' its stamp, and the SQL calls here catch exceptions and show them in an error message box.
Imports System.Data.SqlClient
Imports IXNOVO.modCom
Imports DevExpress.XtraEditors

Public Class clsEREngineReportItem
    Implements IDisposable

#Region "PROPERTIES"
    ''' <summary>
    ''' GUID string set on creation or read from ERI_ItemStamp; UpdateNew uses it, not ItemCode, to
    ''' decide whether the row already exists.
    ''' </summary>
    Public Property ItemStamp As String
    ''' <summary>
    ''' True for blank items made when no code is given or found, False for items built from parts,
    ''' and the stored flag for loaded rows.
    ''' </summary>
    Public Property IsCommon As Boolean
    Public Property IsJobValid As Boolean
    Public Property IsJobReported As Boolean
    ''' <summary>
    ''' Key into MAComponents; when empty, procGetComponentData skips the query and marks the name
    ''' as not found.
    ''' </summary>
    Public Property ComponentNumber As String
    Public Property JobNumber As String
    Public Property JobLayoutNumber As String
    Public Property JobTitle As String
    ''' <summary>
    ''' funSetCylinderCount and the Number logic read characters 5 and 6 as the item count, so
    ''' engine name plus item type must take exactly five characters.
    ''' </summary>
    Public Property ItemCode As String
    Public Property ItemName As String
    ''' <summary>
    ''' Derived from the code, not stored: an 11-character code gives its last character, e.g.
    ''' ABCTC03PJ02 gives 2, and any other code gives characters 5 and 6, e.g. ABCXY07 gives 7.
    ''' </summary>
    Public Property Number As Integer
    Public Property EngineName As String
    ''' <summary>
    ''' From funSetEngineBlockNumber for new items or ERI_EngineBlockNumber for loaded ones; in the
    ''' port/starboard scheme two consecutive counts share one block.
    ''' </summary>
    Public Property EngineBlockNumber As Integer
    Public Property EngineCylinderCountType As String
    ''' <summary>
    ''' Display label from funSetCylinderCount, a plain number such as 7 or a block-side label such
    ''' as 2-P; Nothing when the count type is not recognized.
    ''' </summary>
    Public Property EngineCylinderCount As String
    ''' <summary>
    ''' ArrowDirection, X and Y are stored in ERItems as given; new and blank items start at 1, 0
    ''' and 0.
    ''' </summary>
    Public Property ArrowDirection As Integer
    Public Property X As Integer
    Public Property Y As Integer
    ''' <summary>
    ''' New items start with Number as text; loaded items take ERI_AlterNumber, so the two can
    ''' differ.
    ''' </summary>
    Public Property AlterNumber As String
    ''' <summary>
    ''' Current run hours of the component from MAComponents, 0 without a component number; only the
    ''' hour-based PercentGone uses it.
    ''' </summary>
    Public Property ActualRunHours As Integer
    ''' <summary>
    ''' Added to the period length, in hours or days, to form the denominator of PercentGone.
    ''' </summary>
    Public Property DifferAdvance As Integer
    ''' <summary>
    ''' H, D, W, M or Y select the PercentGone formula; any other value leaves PercentGone
    ''' unchanged.
    ''' </summary>
    Public Property PeriodType As String
    Public Property Period As Integer
    Public Property LastReportRunHours As Integer
    Public Property LastReportDueDate As Date
    Public Property DueDate As Date
    Public Property RunHoursAlert As Integer
    ''' <summary>
    ''' Share of the job interval used up, in percent, rounded by Math.Round's default half-to-even
    ''' rule, so 12.5 becomes 12; it can exceed 100 when overdue.
    ''' </summary>
    Public Property PercentGone As Integer
    Public Property Language As String
    ''' <summary>
    ''' ConnectionString drives every query in this class; both strings are handed to clsMAJob.
    ''' </summary>
    Public Property ConnectionString As String
    Public Property VesselsConnectionString As String

#End Region
    ''' <summary>
    ''' Job loaded in the constructor to copy its schedule fields; no other member here reads it
    ''' afterwards.
    ''' </summary>
    Private JobReference As clsMAJob
#Region "METHODS"
    ''' <summary>
    ''' Builds a new, unsaved item from its parts. ComponentNumber and JobNumber stay empty on this
    ''' path, so procGetComponentData sets the not-found name and 0 run hours, and the job is looked
    ''' up with an empty number.
    ''' </summary>
    Public Sub New(ByVal EngineName As String, ByVal ItemType As String, ByVal ItemCount As Integer, ByVal EngineCylinderCountType As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, ByVal Language As String, Optional ByVal JobCount As Integer = 1)
        MyBase.New

        ItemStamp = Guid.NewGuid.ToString()
        ' Underscore names are the hidden backing fields VB creates for the auto-properties, so
        ' these writes and the ItemStamp property write reach the same storage.
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _Language = Language
        _IsCommon = False
        _IsJobValid = True
        _ComponentNumber = ""
        _JobNumber = ""
        _JobTitle = ""
        _JobLayoutNumber = ""

        ' TC, AC and SG items get a PJ suffix with the job count, giving 11 characters when both
        ' numbers have two, e.g. ABC + TC + 03 + PJ + 02 = ABCTC03PJ02; other types end after the
        ' item count.
        Select Case ItemType
            Case "TC"
                _ItemCode = EngineName & ItemType & NumExtender(ItemCount.ToString, 2) & "PJ" & NumExtender(JobCount.ToString, 2)
            Case "AC"
                _ItemCode = EngineName & ItemType & NumExtender(ItemCount.ToString, 2) & "PJ" & NumExtender(JobCount.ToString, 2)
            Case "SG"
                _ItemCode = EngineName & ItemType & NumExtender(ItemCount.ToString, 2) & "PJ" & NumExtender(JobCount.ToString, 2)
            Case Else
                _ItemCode = EngineName & ItemType & NumExtender(ItemCount.ToString, 2)
        End Select

        ' Must be set before funSetCylinderCount runs, since that function switches on this field
        ' and reads _ItemCode.
        _EngineCylinderCountType = EngineCylinderCountType
        _EngineCylinderCount = funSetCylinderCount()
        _EngineName = EngineName
        ' Uses the raw ItemCount rather than the code, so the block follows the scheme in
        ' funSetEngineBlockNumber.
        _EngineBlockNumber = funSetEngineBlockNumber(ItemCount)
        ' For 11-character codes only the last character is kept, so job counts 02 and 12 both
        ' give Number 2.
        If _ItemCode.Length = 11 Then _Number = CInt(_ItemCode.Substring(10, 1)) Else _Number = CInt(_ItemCode.Substring(5, 2))
        _ArrowDirection = 1
        _X = 0
        _Y = 0
        _AlterNumber = _Number.ToString

        ' Must run before the PercentGone calculation because the H case uses _ActualRunHours set
        ' here.
        procGetComponentData(Language)

        ' JobTitle and JobLayoutNumber are not copied from the job on this path and stay empty.
        JobReference = New clsMAJob(_ConnectionString, _VesselsConnectionString, True, True)
        JobReference.LoadByNumber(_JobNumber, True)
        _DifferAdvance = JobReference.AdvanceDiffer
        _PeriodType = JobReference.PeriodType
        _Period = JobReference.Period
        _IsJobReported = JobReference.IsReported
        _LastReportRunHours = JobReference.LastReportRunHours
        _LastReportDueDate = JobReference.LastReportDate
        _DueDate = JobReference.DueDate
        _RunHoursAlert = JobReference.RunHoursAlert

        ' A zero period yields 0. For H: hours run since the last report over period plus advance,
        ' e.g. (1500 - 1000) / (1000 + 0) * 100 = 50. For D, W, M and Y: days since
        ' LastReportDueDate over the period in days (weeks x7, months x30, years x365) plus
        ' advance, e.g. M with period 6 is 180 days, so 90 days gives 50.
        If _Period <> 0 Then
            Select Case _PeriodType
                Case "H"
                    ' Each case tests its own denominator, so an advance that cancels the period
                    ' gives 0 rather than a division by zero.
                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round((_ActualRunHours - _LastReportRunHours) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "D"
                    ' DateDiff counts day boundaries from LastReportDueDate to today; a date in
                    ' the future gives a negative result, which this constructor keeps.
                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "W"
                    If (_Period * 7 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 7 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "M"
                    If (_Period * 30 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 30 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "Y"
                    If (_Period * 365 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 365 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                ' Unknown period types leave PercentGone at the Integer default of 0 on this fresh
                ' object.
                Case Else

            End Select
        Else
            _PercentGone = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads an item by code from ERItems. A matching row supplies the stored fields; no match, or
    ''' an empty code, gives a blank common item with a fresh stamp. With an empty connection string
    ''' only the code, connection strings and language are set and every other field keeps its
    ''' default.
    ''' </summary>
    Public Sub New(ByVal ItemCode As String, ByVal EngineCylinderCountType As String, ByVal DatabaseConnectionString As String, ByVal VesselsConnectionString As String, ByVal Language As String)
        MyBase.New

        If ItemCode <> "" Then
            _ItemCode = ItemCode
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString
            _Language = Language

            If _ConnectionString <> "" Then
                ' Using disposes the connection on every exit, including after the Catch.
                Using TheTSDBConnection As SqlConnection = New SqlConnection(_ConnectionString)
                    Dim TheQueryString As String
                    Dim TheDBCommand As SqlCommand
                    Dim TheSDBDataReader As SqlDataReader

                    TheQueryString = "SELECT * FROM ERItems WHERE ERI_ItemCode=@ERI_ItemCode"
                    TheDBCommand = New SqlCommand(TheQueryString, TheTSDBConnection)
                    TheDBCommand.Parameters.AddWithValue("@ERI_ItemCode", _ItemCode)

                    Try
                        TheTSDBConnection.Open()
                        TheSDBDataReader = TheDBCommand.ExecuteReader

                        ' Only the first matching row is read; any further rows with the same code
                        ' are ignored.
                        If TheSDBDataReader.Read() Then
                            _ItemStamp = TheSDBDataReader.Item("ERI_ItemStamp").ToString
                            ' A DBNull in ERI_IsCommon or the integer columns makes CBool or CInt
                            ' throw, which lands in the Catch with the item only partly filled.
                            _IsCommon = CBool(TheSDBDataReader.Item("ERI_IsCommon"))
                            _IsJobValid = True
                            _ComponentNumber = TheSDBDataReader.Item("ERI_ComponentNumber").ToString
                            _JobNumber = TheSDBDataReader.Item("ERI_JobNumber").ToString
                            ' Replaces the requested code with the stored one before Number and
                            ' the cylinder count are derived from it.
                            _ItemCode = TheSDBDataReader.Item("ERI_ItemCode").ToString
                            _EngineName = TheSDBDataReader.Item("ERI_EngineName").ToString
                            ' The count type comes from the caller, not the row, so the same
                            ' stored code can be labelled differently by different callers.
                            _EngineCylinderCountType = EngineCylinderCountType
                            _EngineCylinderCount = funSetCylinderCount()
                            If _ItemCode.Length = 11 Then _Number = CInt(_ItemCode.Substring(10, 1)) Else _Number = CInt(_ItemCode.Substring(5, 2))
                            ' Taken from the row rather than recomputed from the code.
                            _EngineBlockNumber = CInt(TheSDBDataReader.Item("ERI_EngineBlockNumber"))
                            _ArrowDirection = CInt(TheSDBDataReader.Item("ERI_ArrowDirection"))
                            _X = CInt(TheSDBDataReader.Item("ERI_X"))
                            _Y = CInt(TheSDBDataReader.Item("ERI_Y"))
                            _AlterNumber = TheSDBDataReader.Item("ERI_AlterNumber").ToString

                            ' Runs before the job fields so the H case below sees the component's
                            ' run hours.
                            procGetComponentData(Language)

                            JobReference = New clsMAJob(_ConnectionString, _VesselsConnectionString, True, True)
                            JobReference.LoadByNumber(_JobNumber, True)
                            ' This path copies JobTitle and LayoutNumber, which the first
                            ' constructor leaves empty.
                            _JobTitle = JobReference.JobTitle
                            _JobLayoutNumber = JobReference.LayoutNumber
                            _DifferAdvance = JobReference.AdvanceDiffer
                            _PeriodType = JobReference.PeriodType
                            _Period = JobReference.Period
                            _IsJobReported = JobReference.IsReported
                            _LastReportRunHours = JobReference.LastReportRunHours
                            _LastReportDueDate = JobReference.LastReportDate
                            _DueDate = JobReference.DueDate
                            _RunHoursAlert = JobReference.RunHoursAlert

                            If _Period <> 0 Then
                                Select Case _PeriodType
                                    Case "H"
                                        If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round((_ActualRunHours - _LastReportRunHours) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                    Case "D"
                                        If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                    Case "W"
                                        If (_Period * 7 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 7 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                    Case "M"
                                        If (_Period * 30 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 30 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                    Case "Y"
                                        If (_Period * 365 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 365 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                    Case Else

                                End Select
                            Else
                                _PercentGone = 0
                            End If
                            ' Clamps negative values, such as those from a LastReportDueDate in
                            ' the future, to 0; only this branch applies the clamp.
                            If _PercentGone < 0 Then _PercentGone = 0
                        Else
                            ' No row for the code: the object becomes a blank common item and the
                            ' requested ItemCode is replaced by an empty string, which lets a
                            ' caller tell this case apart.
                            ItemStamp = Guid.NewGuid.ToString()
                            _ConnectionString = DatabaseConnectionString
                            _IsCommon = True
                            _IsJobValid = True
                            _ComponentNumber = ""
                            _JobNumber = ""
                            _ItemCode = ""
                            _EngineCylinderCountType = EngineCylinderCountType
                            If _ItemCode.Length >= 7 Then _EngineCylinderCount = funSetCylinderCount()
                            _Number = 0
                            _ItemName = ""
                            _EngineName = ""
                            ' Gives 0 under every scheme, since 0 is outside the 1 to 16 range of
                            ' the port/starboard mapping.
                            _EngineBlockNumber = funSetEngineBlockNumber(0)
                            _ArrowDirection = 1
                            _X = 0
                            _Y = 0
                            _AlterNumber = ""

                            ' ComponentNumber was just cleared, so this sets ItemName to the
                            ' not-found text and ActualRunHours to 0.
                            procGetComponentData(Language)

                            JobReference = New clsMAJob(_ConnectionString, _VesselsConnectionString, True, True)
                            JobReference.LoadByNumber(_JobNumber, True)
                            _JobTitle = JobReference.JobTitle
                            _JobLayoutNumber = JobReference.LayoutNumber
                            _DifferAdvance = JobReference.AdvanceDiffer
                            _PeriodType = JobReference.PeriodType
                            _Period = JobReference.Period
                            _IsJobReported = JobReference.IsReported
                            _LastReportRunHours = JobReference.LastReportRunHours
                            _LastReportDueDate = JobReference.LastReportDate
                            _DueDate = JobReference.DueDate
                            _RunHoursAlert = JobReference.RunHoursAlert

                            ' Here the switch runs without the _Period test and without the clamp,
                            ' so a zero Period with a nonzero DifferAdvance still yields a value
                            ' and negatives are kept.
                            Select Case _PeriodType
                                Case "H"
                                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round((_ActualRunHours - _LastReportRunHours) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                Case "D"
                                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                Case "W"
                                    If (_Period * 7 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 7 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                Case "M"
                                    If (_Period * 30 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 30 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                                Case "Y"
                                    If (_Period * 365 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 365 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                            End Select
                        End If
                        ' The reader is closed only on success; after an exception the Using block
                        ' still disposes the connection.
                        TheSDBDataReader.Close()
                        TheTSDBConnection.Close()
                    Catch ex As Exception
                        ' The error is shown, not rethrown, so the caller receives an object
                        ' filled only up to the failing step.
                        XtraMessageBox.Show(ex.Message.ToString, "clsEREngineReportItem_New_2", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        TheTSDBConnection.Close()
                    End Try
                End Using
            End If
        Else
            ' Same blank common item as the not-found branch, built without querying ERItems;
            ' _VesselsConnectionString is not assigned on this path, so clsMAJob receives Nothing
            ' for it.
            ItemStamp = Guid.NewGuid.ToString()
            _ConnectionString = DatabaseConnectionString
            _Language = Language
            _IsCommon = True
            _IsJobValid = True
            _ComponentNumber = ""
            _JobNumber = ""
            _ItemCode = ""
            _EngineCylinderCountType = EngineCylinderCountType
            If _ItemCode.Length >= 7 Then _EngineCylinderCount = funSetCylinderCount()
            _Number = 0
            _ItemName = ""
            _EngineName = ""
            _EngineBlockNumber = funSetEngineBlockNumber(0)
            _ArrowDirection = 1
            _X = 0
            _Y = 0
            _AlterNumber = ""

            procGetComponentData(Language)

            JobReference = New clsMAJob(_ConnectionString, _VesselsConnectionString, True, True)
            JobReference.LoadByNumber(_JobNumber, True)
            _JobTitle = JobReference.JobTitle
            _JobLayoutNumber = JobReference.LayoutNumber
            _DifferAdvance = JobReference.AdvanceDiffer
            _PeriodType = JobReference.PeriodType
            _Period = JobReference.Period
            _IsJobReported = JobReference.IsReported
            _LastReportRunHours = JobReference.LastReportRunHours
            _LastReportDueDate = JobReference.LastReportDate
            _DueDate = JobReference.DueDate
            _RunHoursAlert = JobReference.RunHoursAlert

            Select Case _PeriodType
                Case "H"
                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round((_ActualRunHours - _LastReportRunHours) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "D"
                    If (_Period + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "W"
                    If (_Period * 7 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 7 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "M"
                    If (_Period * 30 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 30 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
                Case "Y"
                    If (_Period * 365 + _DifferAdvance) <> 0 Then _PercentGone = CInt(Math.Round(CDbl(DateDiff(DateInterval.Day, _LastReportDueDate, Date.Today)) / (_Period * 365 + _DifferAdvance) * 100, 0)) Else _PercentGone = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Inserts the item into ERItems only when no row has the same ItemStamp. A normal insert
    ''' returns the ExecuteNonQuery row count, 1; after a caught exception the function ends without
    ''' Return and so yields 0.
    ''' </summary>
    Public Function UpdateNew(ByVal BlockNumber As Integer, Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        'POVRATNA VRÈDNOST:
        ' -1...ItemStamp je veæ u bazi
        ' -4...Nema se kuda...
        If _ConnectionString <> "" Then
            ' The connection is not in a Using block, so each exit path closes it explicitly.
            Dim TheTSDBConnection As SqlConnection = New SqlConnection(_ConnectionString)
            Dim TheQueryString As String
            Dim TheDBCommand As SqlCommand
            Dim TheSDBDataReader As SqlDataReader

            ' Existence is checked by stamp, not ItemCode, so two items with the same code but
            ' different stamps are both inserted.
            TheQueryString = "SELECT * FROM ERItems WHERE ERI_ItemStamp=@ERI_ItemStamp"
            TheDBCommand = New SqlCommand(TheQueryString, TheTSDBConnection)
            TheDBCommand.Parameters.AddWithValue("@ERI_ItemStamp", _ItemStamp)

            Try
                TheTSDBConnection.Open()
                TheSDBDataReader = TheDBCommand.ExecuteReader

                If Not TheSDBDataReader.Read() Then
                    ' The reader must be closed first because an open reader blocks further
                    ' commands on the same connection unless multiple active result sets are
                    ' enabled.
                    TheSDBDataReader.Close()
                    ' VALUES without a column list binds by position, so ERItems must have exactly
                    ' these eleven columns in this order.
                    TheQueryString = "INSERT INTO ERItems VALUES (@ERI_ItemStamp, @ERI_IsCommon, @ERI_ComponentNumber, @ERI_JobNumber, @ERI_ItemCode, @ERI_EngineName, @ERI_EngineBlockNumber, @ERI_ArrowDirection, @ERI_X, @ERI_Y, @ERI_AlterNumber)"

                    Dim TheDBCommand2 = New SqlCommand(TheQueryString, TheTSDBConnection)
                    With TheDBCommand2
                        .Parameters.AddWithValue("@ERI_ItemStamp", _ItemStamp)
                        .Parameters.AddWithValue("@ERI_IsCommon", _IsCommon)
                        .Parameters.AddWithValue("@ERI_ComponentNumber", _ComponentNumber)
                        .Parameters.AddWithValue("@ERI_JobNumber", _JobNumber)
                        .Parameters.AddWithValue("@ERI_ItemCode", _ItemCode)
                        .Parameters.AddWithValue("@ERI_EngineName", _EngineName)
                        .Parameters.AddWithValue("@ERI_EngineBlockNumber", _EngineBlockNumber)
                        .Parameters.AddWithValue("@ERI_ArrowDirection", _ArrowDirection)
                        .Parameters.AddWithValue("@ERI_X", _X)
                        .Parameters.AddWithValue("@ERI_Y", _Y)
                        .Parameters.AddWithValue("@ERI_AlterNumber", _AlterNumber)
                    End With
                    Dim FunReturnValue = TheDBCommand2.ExecuteNonQuery

                    TheTSDBConnection.Close()

                    Return FunReturnValue
                Else
                    TheSDBDataReader.Close()
                    TheTSDBConnection.Close()
                    Return -1
                End If
            Catch ex As Exception
                TheTSDBConnection.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Fills _ActualRunHours and _ItemName from MAComponents. An empty component number sets 0
    ''' hours and the not-found name; a number with no row, an empty connection string or a caught
    ''' error leave both fields unchanged.
    ''' </summary>
    Private Sub procGetComponentData(ByVal Language As String)
        If _ComponentNumber <> "" Then
            If _ConnectionString <> "" Then
                Dim TheTSDBConnection As SqlConnection = New SqlConnection(_ConnectionString)
                Dim TheQueryString As String
                Dim TheDBCommand As SqlCommand
                Dim TheSDBDataReader As SqlDataReader

                TheQueryString = "SELECT MAC_RunHours, MAC_ComponentTitleUni, MAC_ComponentTitleEng FROM MAComponents WHERE MAC_ComponentNumber=@MAC_ComponentNumber"
                TheDBCommand = New SqlCommand(TheQueryString, TheTSDBConnection)
                TheDBCommand.Parameters.AddWithValue("@MAC_ComponentNumber", _ComponentNumber)

                Try
                    TheTSDBConnection.Open()
                    TheSDBDataReader = TheDBCommand.ExecuteReader

                    If TheSDBDataReader.Read() Then
                        ' CInt throws on a DBNull run-hours value, which the Catch reports.
                        _ActualRunHours = CInt(TheSDBDataReader.Item("MAC_RunHours"))

                        ' Only Polish and English pick a title column; any other language leaves
                        ' ItemName as it was.
                        Select Case Language
                            Case "Polish"
                                _ItemName = TheSDBDataReader.Item("MAC_ComponentTitleUni").ToString
                            Case "English"
                                _ItemName = TheSDBDataReader.Item("MAC_ComponentTitleEng").ToString
                        End Select
                    End If
                    TheSDBDataReader.Close()
                    TheTSDBConnection.Close()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message.ToString, "clsEREngineReportItem.procGetComponentData", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    TheTSDBConnection.Close()
                End Try
            End If
        Else
            _ActualRunHours = 0
            _ItemName = "[Component not found]"
        End If
    End Sub

    ''' <summary>
    ''' Turns characters 5 and 6 of ItemCode into a label. Numeric schemes drop leading zeros, e.g.
    ''' 07 gives 7; the port/starboard scheme alternates P and S within each block, e.g. 03 gives
    ''' 2-P and 04 gives 2-S. Values above 16 or unknown schemes return Nothing, and a code shorter
    ''' than seven characters makes Substring throw.
    ''' </summary>
    Private Function funSetCylinderCount() As String
        Dim funReturnValue As String = Nothing
        Select Case _EngineCylinderCountType
            Case "Unspecified"
                ' CInt throws if those two characters are not numeric.
                funReturnValue = CInt(ItemCode.Substring(5, 2)).ToString
            Case "1,2,3,4,5,6..."
                funReturnValue = CInt(ItemCode.Substring(5, 2)).ToString
            Case "1P,1S,2P,2S..."
                Select Case ItemCode.Substring(5, 2)
                    Case "01"
                        funReturnValue = "1-P"
                    Case "02"
                        funReturnValue = "1-S"
                    Case "03"
                        funReturnValue = "2-P"
                    Case "04"
                        funReturnValue = "2-S"
                    Case "05"
                        funReturnValue = "3-P"
                    Case "06"
                        funReturnValue = "3-S"
                    Case "07"
                        funReturnValue = "4-P"
                    Case "08"
                        funReturnValue = "4-S"
                    Case "09"
                        funReturnValue = "5-P"
                    Case "10"
                        funReturnValue = "5-S"
                    Case "11"
                        funReturnValue = "6-P"
                    Case "12"
                        funReturnValue = "6-S"
                    Case "13"
                        funReturnValue = "7-P"
                    Case "14"
                        funReturnValue = "7-S"
                    Case "15"
                        funReturnValue = "8-P"
                    Case "16"
                        funReturnValue = "8-S"
                End Select
        End Select
        Return funReturnValue
    End Function

    ''' <summary>
    ''' Maps an item count to a block. Numeric schemes use the count itself; the port/starboard
    ''' scheme pairs counts, so the block is (count + 1) \ 2 for 1 to 16, e.g. 5 gives 3. Counts
    ''' outside 1 to 16 in that scheme, and unknown schemes, give 0.
    ''' </summary>
    Private Function funSetEngineBlockNumber(ByVal ItemCount As Integer) As Integer
        Dim funReturnValue As Integer = 0
        Select Case _EngineCylinderCountType
            Case "Unspecified"
                funReturnValue = ItemCount
            Case "1,2,3,4,5,6..."
                funReturnValue = ItemCount
            Case "1P,1S,2P,2S..."
                Select Case ItemCount
                    Case 1
                        funReturnValue = 1
                    Case 2
                        funReturnValue = 1
                    Case 3
                        funReturnValue = 2
                    Case 4
                        funReturnValue = 2
                    Case 5
                        funReturnValue = 3
                    Case 6
                        funReturnValue = 3
                    Case 7
                        funReturnValue = 4
                    Case 8
                        funReturnValue = 4
                    Case 9
                        funReturnValue = 5
                    Case 10
                        funReturnValue = 5
                    Case 11
                        funReturnValue = 6
                    Case 12
                        funReturnValue = 6
                    Case 13
                        funReturnValue = 7
                    Case 14
                        funReturnValue = 7
                    Case 15
                        funReturnValue = 8
                    Case 16
                        funReturnValue = 8
                End Select
        End Select
        Return funReturnValue
    End Function

#End Region

#Region "Dispose Pattern"
    ''' <summary>
    ''' Set once Dispose runs; SQL connections are local to each method, so nothing else is released
    ''' here.
    ''' </summary>
    Private disposedValue As Boolean = False

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' No finalizer is declared in this class, so SuppressFinalize only matters to a derived
        ' class that adds one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
