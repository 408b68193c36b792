' Holds one daily report header row of the SQL Server table DRHeaders and moves it between the
' database and the forms. A new instance gets a fresh GUID ItemStamp, the next free Count, the
' ItemStamp of the previous live header and a Number built from the vessel prefix and that Count.
' LoadByItemStamp or LoadByNumber then either copy a stored row or reset to the same blank
' defaults. UpdateNew inserts, UpdateEdit rewrites, and UpdateDelete and UpdateUnDelete flip
' IsDeleted; each opens its own connection from ConnectionString and returns rows affected, a
' negative code, or 0 after an error, and insert, delete and undelete also write an entry through
' clsExportLogger. Voyage day numbers are not read from the header row but derived from the newest
' DRItems row of the previous header, and database errors are shown in a message box instead of
' being thrown.
Imports DevExpress.XtraEditors

''' <summary>
''' Implements IDisposable only to record a disposed flag; the engine, fuel and oil objects this
''' header owns are released through DisposeMe.
''' </summary>
Public Class clsDRHeader
    Implements IDisposable

    ''' <summary>
    ''' Key used by every load, edit, delete and undelete query; a new GUID string is generated
    ''' whenever no stored row supplies one.
    ''' </summary>
    Private _ItemStamp As String
    Public Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' ItemStamp of the non-deleted header with the highest Count below this one's, found by
    ''' funFixItemStampLast, or empty when there is none; funFixOVDNLast and funFixCVDNLast start
    ''' from it.
    ''' </summary>
    Private _ItemStampLast As String
    Public Property ItemStampLast() As String
        Get
            Return _ItemStampLast
        End Get
        Set(ByVal value As String)
            _ItemStampLast = value
        End Set
    End Property

    ''' <summary>
    ''' Text of the form PREFIX-NNNN made by funFixNumber for a new header, or the stored value
    ''' after a load; LoadByNumber looks rows up by it, and UpdateNew checks it together with
    ''' ItemStamp before inserting.
    ''' </summary>
    Private _Number As String
    Public Property Number() As String
        Get
            Return _Number
        End Get
        Set(ByVal value As String)
            _Number = value
        End Set
    End Property

    ''' <summary>
    ''' Position of the header in sequence: one above the largest stored Count for a new header, and
    ''' the upper bound used when searching for the previous header.
    ''' </summary>
    Private _Count As Integer
    Public Property Count() As Integer
        Get
            Return _Count
        End Get
        Set(ByVal value As Integer)
            _Count = value
        End Set
    End Property

    Private _Status As String
    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal value As String)
            _Status = value
        End Set
    End Property

    ''' <summary>
    ''' Both dates default to today's date for a blank header and when the stored column is null.
    ''' </summary>
    Private _DateDRBegin As Date
    Public Property DateDRBegin() As Date
        Get
            Return _DateDRBegin
        End Get
        Set(ByVal value As Date)
            _DateDRBegin = value
        End Set
    End Property

    Private _DateDREnd As Date
    Public Property DateDREnd() As Date
        Get
            Return _DateDREnd
        End Get
        Set(ByVal value As Date)
            _DateDREnd = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as free text; nothing here parses or checks the hour strings.
    ''' </summary>
    Private _HourFrom As String
    Public Property HourFrom() As String
        Get
            Return _HourFrom
        End Get
        Set(ByVal value As String)
            _HourFrom = value
        End Set
    End Property

    Private _HourTo As String
    Public Property HourTo() As String
        Get
            Return _HourTo
        End Get
        Set(ByVal value As String)
            _HourTo = value
        End Set
    End Property

    Private _OwnerVoyageNumber As String
    Public Property OwnerVoyageNumber() As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(ByVal value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Only the constructor assigns this flag, to False, and no query here reads or writes it; the
    ''' same holds for IsTheSameCVN.
    ''' </summary>
    Private _IsTheSameOVN As Boolean
    Public Property IsTheSameOVN() As Boolean
        Get
            Return _IsTheSameOVN
        End Get
        Set(ByVal value As Boolean)
            _IsTheSameOVN = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the literal "-none-" rather than an empty string, both for a blank header and
    ''' when the stored column is null.
    ''' </summary>
    Private _ChartererVoyageNumber As String
    Public Property ChartererVoyageNumber() As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(ByVal value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    Private _IsTheSameCVN As Boolean
    Public Property IsTheSameCVN() As Boolean
        Get
            Return _IsTheSameCVN
        End Get
        Set(ByVal value As Boolean)
            _IsTheSameCVN = value
        End Set
    End Property

    ''' <summary>
    ''' Not read from DRHeaders: after a successful load it is the OwnerVoyageDayNo of the newest
    ''' DRItems row under the previous header plus one, and neither UpdateNew nor UpdateEdit sends
    ''' it to the table.
    ''' </summary>
    Private _OwnerVoyageDayNo As Integer
    Public Property OwnerVoyageDayNo() As Integer
        Get
            Return _OwnerVoyageDayNo
        End Get
        Set(ByVal value As Integer)
            _OwnerVoyageDayNo = value
        End Set
    End Property

    ''' <summary>
    ''' Derived in the same way as OwnerVoyageDayNo, from the ChartererVoyageDayNo of that same
    ''' newest DRItems row.
    ''' </summary>
    Private _ChartererVoyageDayNo As Integer
    Public Property ChartererVoyageDayNo() As Integer
        Get
            Return _ChartererVoyageDayNo
        End Get
        Set(ByVal value As Integer)
            _ChartererVoyageDayNo = value
        End Set
    End Property

    Private _MasterName As String
    Public Property MasterName() As String
        Get
            Return _MasterName
        End Get
        Set(ByVal value As String)
            _MasterName = value
        End Set
    End Property

    Private _CEName As String
    Public Property CEName() As String
        Get
            Return _CEName
        End Get
        Set(ByVal value As String)
            _CEName = value
        End Set
    End Property

    Private _COName As String
    Public Property COName() As String
        Get
            Return _COName
        End Get
        Set(ByVal value As String)
            _COName = value
        End Set
    End Property

    ''' <summary>
    ''' Coordinates are stored and returned as text; no conversion to numbers happens anywhere here.
    ''' </summary>
    Private _InitialLat As String
    Public Property InitialLat() As String
        Get
            Return _InitialLat
        End Get
        Set(ByVal value As String)
            _InitialLat = value
        End Set
    End Property

    Private _InitialLon As String
    Public Property InitialLon() As String
        Get
            Return _InitialLon
        End Get
        Set(ByVal value As String)
            _InitialLon = value
        End Set
    End Property

    Private _FinalLat As String
    Public Property FinalLat() As String
        Get
            Return _FinalLat
        End Get
        Set(ByVal value As String)
            _FinalLat = value
        End Set
    End Property

    Private _FinalLon As String
    Public Property FinalLon() As String
        Get
            Return _FinalLon
        End Get
        Set(ByVal value As String)
            _FinalLon = value
        End Set
    End Property

    ''' <summary>
    ''' Held as Single; on load the reader value is converted implicitly, so the stored column must
    ''' hold something convertible to Single.
    ''' </summary>
    Private _Distance As Single
    Public Property Distance() As Single
        Get
            Return _Distance
        End Get
        Set(ByVal value As Single)
            _Distance = value
        End Set
    End Property

    Private _Comments As String
    Public Property Comments() As String
        Get
            Return _Comments
        End Get
        Set(ByVal value As String)
            _Comments = value
        End Set
    End Property

    ''' <summary>
    ''' A blank header gets "MA", but a loaded row with a null OwnerPrefix gets the first two
    ''' characters of the current user's login instead.
    ''' </summary>
    Private _OwnerPrefix As String
    Public Property OwnerPrefix() As String
        Get
            Return _OwnerPrefix
        End Get
        Set(ByVal value As String)
            _OwnerPrefix = value
        End Set
    End Property

    ''' <summary>
    ''' Follows the same split as OwnerPrefix: "5" for a blank header, the current user's access
    ''' level for a loaded row whose column is null.
    ''' </summary>
    Private _OwnerAccessLevel As String
    Public Property OwnerAccessLevel() As String
        Get
            Return _OwnerAccessLevel
        End Get
        Set(ByVal value As String)
            _OwnerAccessLevel = value
        End Set
    End Property

    ''' <summary>
    ''' The opener fields always describe the current user, are refreshed by the constructor and by
    ''' every load, and are never written to the table.
    ''' </summary>
    Private _OpenerPrefix As String
    Public Property OpenerPrefix() As String
        Get
            Return _OpenerPrefix
        End Get
        Set(ByVal value As String)
            _OpenerPrefix = value
        End Set
    End Property

    Private _OpenerAccessLevel As String
    Public Property OpenerAccessLevel() As String
        Get
            Return _OpenerAccessLevel
        End Get
        Set(ByVal value As String)
            _OpenerAccessLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Set to "T" for new and blank headers; a successful load leaves it as it was, and no query
    ''' here stores it.
    ''' </summary>
    Private _LocationControl As String
    Public Property LocationControl() As String
        Get
            Return _LocationControl
        End Get
        Set(ByVal value As String)
            _LocationControl = value
        End Set
    End Property

    ''' <summary>
    ''' True until a stored row is loaded; a load that finds nothing sets it back to True.
    ''' </summary>
    Private _IsNew As Boolean
    Public Property IsNew() As Boolean
        Get
            Return _IsNew
        End Get
        Set(ByVal value As Boolean)
            _IsNew = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor and every load reset it to False, and no method here sets it to True.
    ''' </summary>
    Private _IsEdited As Boolean
    Public Property IsEdited() As Boolean
        Get
            Return _IsEdited
        End Get
        Set(ByVal value As Boolean)
            _IsEdited = value
        End Set
    End Property

    Private _IsCompleted As Boolean
    Public Property IsCompleted() As Boolean
        Get
            Return _IsCompleted
        End Get
        Set(ByVal value As Boolean)
            _IsCompleted = value
        End Set
    End Property

    ''' <summary>
    ''' Soft-delete flag: UpdateDelete and UpdateUnDelete change it, UpdateEdit leaves the column
    ''' untouched, and LoadByItemStamp skips rows where it is set unless LoadDeleted is passed.
    ''' </summary>
    Private _IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(ByVal value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the DRH_TimeType column; "LT" is used for a blank header and when that column is
    ''' null.
    ''' </summary>
    Private _TimeType As String
    Public Property TimeType() As String
        Get
            Return _TimeType
        End Get
        Set(ByVal value As String)
            _TimeType = value
        End Set
    End Property


    ''' <summary>
    ''' Every database method reads this; when it is empty the Update methods return -4, the loads
    ''' run no query and the helper functions fall back to 0 or an empty string.
    ''' </summary>
    Private _ConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a blank header for the given vessel, and the order of assignments matters: the
    ''' connection string must be set before funFixCount queries, and _Count must be set before
    ''' funFixItemStampLast uses it as its bound and funFixNumber formats it. Example: with a
    ''' largest stored Count of 41 and prefix "ab", _Count becomes 42 and _Number "AB-0042".
    ''' </summary>
    Public Sub New(ByVal VesselPrefix As String, ByVal DatabaseConnectionString As String, Optional ByVal IsFromExport As Boolean = False)

        _ItemStamp = Guid.NewGuid.ToString         'complete with system-created ItemStamp at every New without value (GUID)
        _ConnectionString = DatabaseConnectionString
        ' With an empty connection string funFixCount returns 0, which funFixNumber then pads to
        ' "PREFIX-0000".
        _Count = funFixCount()
        ' Searches for the previous header below the Count just computed on the line above.
        _ItemStampLast = funFixItemStampLast()
        _Number = funFixNumber(VesselPrefix)
        _Status = ""
        GC.Collect()                                'added this to allow for memoryStream to be realeased-otherwise "File is being used by another process." error occurs
        _DateDRBegin = Date.Today
        _DateDREnd = Date.Today
        _HourFrom = ""
        _HourTo = ""
        _OwnerVoyageNumber = ""
        _IsTheSameOVN = False
        _ChartererVoyageNumber = "-none-"
        _IsTheSameCVN = False
        _OwnerVoyageDayNo = 0
        _ChartererVoyageDayNo = 0
        _MasterName = ""
        _CEName = ""
        _COName = ""
        _InitialLat = ""
        _InitialLon = ""
        _FinalLat = ""
        _FinalLon = ""
        _Distance = 0
        _Comments = ""
        ' A blank header starts with owner "MA" and access level "5"; only a loaded row takes
        ' owner values from the table.
        _OwnerPrefix = "MA"
        _OwnerAccessLevel = "5"
        ' Substring(0, 2) throws ArgumentOutOfRangeException when the login is shorter than two
        ' characters, so constructing or loading needs a login of at least that length.
        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
        _LocationControl = "T"                       'Owner
        _IsNew = True
        _IsEdited = False
        _IsCompleted = False
        _IsDeleted = False
        _TimeType = "LT"

        ' Each owned object receives the same connection string as this header.
        EnginesMatrix = New clsEngineDevices(_ConnectionString)
        FuelsMatrix = New clsFuels(_ConnectionString)
        OilsMatrix = New clsOils(_ConnectionString)
    End Sub

    ''' <summary>
    ''' Created in the constructor and set to Nothing by DisposeMe, which is the only place they are
    ''' released.
    ''' </summary>
    Public EnginesMatrix As clsEngineDevices
    Public FuelsMatrix As clsFuels
    Public OilsMatrix As clsOils

    ''' <summary>
    ''' Releases the owned objects and then marks this header disposed; the fuel and oil objects get
    ''' DisposeMe before Dispose, the engine object only Dispose. Because the fields are set to
    ''' Nothing, a second call raises a NullReferenceException on its first line.
    ''' </summary>
    Public Sub DisposeMe()
        EnginesMatrix.Dispose()
        EnginesMatrix = Nothing
        FuelsMatrix.DisposeMe()
        FuelsMatrix.Dispose()
        FuelsMatrix = Nothing
        OilsMatrix.DisposeMe()
        OilsMatrix.Dispose()
        OilsMatrix = Nothing
        ' Me.Dispose only records the disposed flag and does not touch the owned objects, which is
        ' why they are released above it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the object from the DRHeaders row with this ItemStamp, with three outcomes. A found
    ''' row sets IsNew False and copies each column, replacing nulls with the defaults the
    ''' constructor uses. No matching row keeps the requested ItemStamp but resets every other field
    ''' to blank values with IsNew True. An empty ItemStamp gets a new GUID and is reset the same
    ''' way.
    ''' </summary>
    Public Sub LoadByItemStamp(ByVal ItemStamp As String, ByVal DatabaseConnectionString As String, Optional ByVal IsFromExport As Boolean = False, Optional ByVal LoadDeleted As Boolean = False)

        ' VB string comparison treats Nothing as an empty string, so a Nothing ItemStamp also
        ' takes the Else branch and gets a new GUID.
        If ItemStamp <> "" Then
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            Dim ConString As String = ConnectionString  'this is where the class variable value is assigned (or not) and is used to make the connection
            ' With an empty connection string no query runs, and only ItemStamp and
            ' ConnectionString have changed from their earlier values.
            If ConnectionString <> "" Then
                Dim Con As New SqlClient.SqlConnection(ConString)
                Dim Sql As String = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
                ' The flag is compared with the text 'False', and the IS NULL test keeps rows
                ' whose flag was never set; LoadDeleted True drops both conditions.
                If Not LoadDeleted Then Sql &= " AND (IsDeleted IS NULL OR IsDeleted='False')"
                Dim Com As New SqlClient.SqlCommand(Sql, Con)
                ' The key is sent as a parameter, so its text never becomes part of the SQL
                ' statement.
                Com.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                Try
                    Con.Open()
                    Dim Reader As SqlClient.SqlDataReader = Com.ExecuteReader
                    ' Only the first row read is used; a second row with the same ItemStamp would
                    ' be ignored.
                    If Reader.Read Then    'if a record is found

                        'myNumber as string
                        If Reader("Number") Is DBNull.Value Then
                            _Number = ""
                        Else
                            _Number = Reader("Number").ToString
                        End If
                        'myCount as integer
                        If Reader("Count") Is DBNull.Value Then
                            ' A null stored Count is replaced by the next free Count, just as for
                            ' a new header.
                            _Count = funFixCount()
                        Else
                            _Count = Reader("Count")
                        End If
                        ' Must run after _Count is set, because the previous header is searched
                        ' for below this Count. Example: live Counts 39 and 40, a deleted Count 41
                        ' and _Count 42 give the ItemStamp of Count 40.
                        _ItemStampLast = funFixItemStampLast()
                        'myStatus as string
                        If Reader("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = Reader("Status").ToString
                        End If
                        'myDateDRBegin as date
                        If Reader("DateDRBegin") Is DBNull.Value Then
                            _DateDRBegin = Date.Today
                        Else
                            ' The reader value is converted implicitly to Date; only DBNull is
                            ' guarded against.
                            _DateDRBegin = Reader("DateDRBegin")
                        End If
                        'myDateDREnd as date
                        If Reader("DateDREnd") Is DBNull.Value Then
                            _DateDREnd = Date.Today
                        Else
                            _DateDREnd = Reader("DateDREnd")
                        End If
                        'myHourFrom as string
                        If Reader("HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = Reader("HourFrom").ToString
                        End If
                        'myHourTo as string
                        If Reader("HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = Reader("HourTo").ToString
                        End If
                        'myOwnerVoyageNumber as string
                        If Reader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = Reader("OwnerVoyageNumber").ToString
                        End If
                        'myChartererVoyageNumber as string
                        If Reader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = "-none-"
                        Else
                            _ChartererVoyageNumber = Reader("ChartererVoyageNumber").ToString
                        End If
                        ' Day numbers are derived, not read from the row: the last DRItems day
                        ' number under the previous header plus one. When no DRItems row matches,
                        ' or a lookup fails, the helper returns 0 and the field becomes 1.
                        _OwnerVoyageDayNo = funFixOVDNLast() + 1
                        _ChartererVoyageDayNo = funFixCVDNLast() + 1
                        'myMasterName as string
                        If Reader("MasterName") Is DBNull.Value Then
                            _MasterName = ""
                        Else
                            _MasterName = Reader("MasterName").ToString
                        End If
                        'myCEName as string
                        If Reader("CEName") Is DBNull.Value Then
                            _CEName = ""
                        Else
                            _CEName = Reader("CEName").ToString
                        End If
                        'myCOName as string
                        If Reader("COName") Is DBNull.Value Then
                            _COName = ""
                        Else
                            _COName = Reader("COName").ToString
                        End If
                        'myInitialLat as string
                        If Reader("InitialLat") Is DBNull.Value Then
                            _InitialLat = ""
                        Else
                            _InitialLat = Reader("InitialLat").ToString
                        End If
                        'myInitialLon as string
                        If Reader("InitialLon") Is DBNull.Value Then
                            _InitialLon = ""
                        Else
                            _InitialLon = Reader("InitialLon").ToString
                        End If
                        'myFinalLat as string
                        If Reader("FinalLat") Is DBNull.Value Then
                            _FinalLat = ""
                        Else
                            _FinalLat = Reader("FinalLat").ToString
                        End If
                        'myFinalLon as string
                        If Reader("FinalLon") Is DBNull.Value Then
                            _FinalLon = ""
                        Else
                            _FinalLon = Reader("FinalLon").ToString
                        End If
                        'myDistance as single
                        If Reader("Distance") Is DBNull.Value Then
                            _Distance = 0
                        Else
                            _Distance = Reader("Distance")
                        End If
                        'myComments as string
                        If Reader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = Reader("Comments").ToString
                        End If

                        'myOwnerPrefix as string
                        If Reader("OwnerPrefix") Is DBNull.Value Then
                            ' Unlike a blank header, which gets "MA", a loaded row with a null
                            ' owner falls back to the current user's login prefix.
                            _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            _OwnerPrefix = Reader("OwnerPrefix").ToString
                        End If
                        'myOwnerAccessLevel as string
                        If Reader("OwnerAccessLevel") Is DBNull.Value Then
                            _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            _OwnerAccessLevel = Reader("OwnerAccessLevel").ToString
                        End If

                        'myIsComleted as boolean
                        If Reader("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            ' The stored bit value is converted implicitly to Boolean.
                            _IsCompleted = Reader("IsCompleted")
                        End If
                        'myIsDeleted as boolean
                        If Reader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = Reader("IsDeleted")
                        End If

                        'myTimeType as string
                        If Reader("DRH_TimeType") Is DBNull.Value Then
                            _TimeType = "LT"
                        Else
                            _TimeType = Reader("DRH_TimeType").ToString
                        End If


                        'myAccessLevel as string
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        ' A successful load leaves _LocationControl, _IsTheSameOVN and
                        ' _IsTheSameCVN as they were before the call.
                        _IsNew = False    'the reocrd exists since it was loaded
                        _IsEdited = False

                    Else    'the record cannot be found (forces new record)
                        ' No row matched: the requested ItemStamp is kept with an empty Number, so
                        ' a later UpdateNew inserts under that key with a blank Number.
                        _Number = ""
                        _ConnectionString = DatabaseConnectionString
                        ' funFixCount has to run before funFixItemStampLast, which reads _Count.
                        _Count = funFixCount()
                        _ItemStampLast = funFixItemStampLast()
                        _Status = ""
                        _DateDRBegin = Date.Today
                        _DateDREnd = Date.Today
                        _HourFrom = ""
                        _HourTo = ""
                        _OwnerVoyageNumber = ""                       'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
                        _ChartererVoyageNumber = "-none-"             'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
                        ' Day numbers are 0 here, not the plus-one values a successful load
                        ' computes.
                        _OwnerVoyageDayNo = 0
                        _ChartererVoyageDayNo = 0
                        _MasterName = ""
                        _CEName = ""
                        _COName = ""
                        _InitialLat = ""
                        _InitialLon = ""
                        _FinalLat = ""
                        _FinalLon = ""
                        _Distance = 0
                        _Comments = ""
                        _OwnerPrefix = "MA"
                        _OwnerAccessLevel = "5"
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _LocationControl = "T"                       'Owner
                        _IsNew = True                                'used to load an empty record for new
                        _IsEdited = False
                        _IsCompleted = False
                        _IsDeleted = False
                        _TimeType = "LT"

                    End If
                    ' On success the reader is closed and then the connection; on failure only the
                    ' connection is closed, in the Catch.
                    Reader.Close()
                    Con.Close()

                Catch ex As Exception
                    ' Any SQL or conversion error is shown to the user and swallowed, leaving
                    ' whichever fields were already copied from the row; the caller gets no error
                    ' signal.
                    Con.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
            End If
        Else
            'The ItemStamp is empty (the function is used to check for that usually, but just in case)
            _ItemStamp = Guid.NewGuid.ToString
            ' The empty ItemStamp was replaced by a fresh GUID just above; no header row is read,
            ' but funFixCount and funFixItemStampLast still query when a connection string is set.
            _Number = ""
            _ConnectionString = DatabaseConnectionString
            _Count = funFixCount()
            _ItemStampLast = funFixItemStampLast()
            _Status = ""
            _DateDRBegin = Date.Today
            _DateDREnd = Date.Today
            _HourFrom = ""
            _HourTo = ""
            _OwnerVoyageNumber = ""          'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
            _ChartererVoyageNumber = "-none-"         'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
            _OwnerVoyageDayNo = 0
            _ChartererVoyageDayNo = 0
            _MasterName = ""
            _CEName = ""
            _COName = ""
            _InitialLat = ""
            _InitialLon = ""
            _FinalLat = ""
            _FinalLon = ""
            _Distance = 0
            _Comments = ""
            _OwnerPrefix = "MA"
            _OwnerAccessLevel = "5"
            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
            _LocationControl = "T"        'Owner
            _IsNew = True                 'used to load an empty record for new
            _IsEdited = False
            _IsCompleted = False
            _IsDeleted = False
            _TimeType = "LT"

        End If

    End Sub

    ''' <summary>
    ''' Same flow as LoadByItemStamp, but keyed on Number, and it reads ItemStamp from the row
    ''' instead. When several rows share a Number, only the first one the reader returns is used.
    ''' The query has no IsDeleted condition, so a soft-deleted header loads with IsDeleted True.
    ''' </summary>
    Public Sub LoadByNumber(ByVal DRNumber As String, ByVal DatabaseConnectionString As String, Optional ByVal LoadDeleted As Boolean = False)

        If DRNumber <> "" Then
            _Number = DRNumber
            _ConnectionString = DatabaseConnectionString
            Dim ConString As String = ConnectionString       'this is where the class variable value is assigned (or not) and is used to make the connection 
            If ConnectionString <> "" Then
                Dim Con As New SqlClient.SqlConnection(ConString)
                Dim Sql As String = "SELECT * FROM DRHeaders WHERE Number=@Number"
                Dim Com As New SqlClient.SqlCommand(Sql, Con)
                Com.Parameters.AddWithValue("@Number", _Number)
                Try
                    Con.Open()
                    Dim Reader As SqlClient.SqlDataReader = Com.ExecuteReader
                    If Reader.Read Then    'if a record is found

                        'myItemStamp as string
                        If Reader("ItemStamp") Is DBNull.Value Then
                            ' A null stored ItemStamp becomes an empty string, which the Update
                            ' methods then use as the key.
                            _ItemStamp = ""
                        Else
                            _ItemStamp = Reader("ItemStamp").ToString
                        End If
                        'myCount as integer
                        If Reader("Count") Is DBNull.Value Then
                            _Count = funFixCount()
                        Else
                            _Count = Reader("Count")
                        End If
                        ' Runs after _Count so the previous header is found relative to the loaded
                        ' Count.
                        _ItemStampLast = funFixItemStampLast()
                        'myStatus as string
                        If Reader("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = Reader("Status").ToString
                        End If
                        'myDateDRBegin as date
                        If Reader("DateDRBegin") Is DBNull.Value Then
                            _DateDRBegin = Date.Today
                        Else
                            _DateDRBegin = Reader("DateDRBegin")
                        End If
                        'myDateDREnd as date
                        If Reader("DateDREnd") Is DBNull.Value Then
                            _DateDREnd = Date.Today
                        Else
                            _DateDREnd = Reader("DateDREnd")
                        End If
                        'myHourFrom as string
                        If Reader("HourFrom") Is DBNull.Value Then
                            _HourFrom = ""
                        Else
                            _HourFrom = Reader("HourFrom").ToString
                        End If
                        'myHourTo as string
                        If Reader("HourTo") Is DBNull.Value Then
                            _HourTo = ""
                        Else
                            _HourTo = Reader("HourTo").ToString
                        End If
                        'myOwnerVoyageNumber as string
                        If Reader("OwnerVoyageNumber") Is DBNull.Value Then
                            _OwnerVoyageNumber = ""
                        Else
                            _OwnerVoyageNumber = Reader("OwnerVoyageNumber").ToString
                        End If
                        'myChartererVoyageNumber as string
                        If Reader("ChartererVoyageNumber") Is DBNull.Value Then
                            _ChartererVoyageNumber = "-none-"
                        Else
                            _ChartererVoyageNumber = Reader("ChartererVoyageNumber").ToString
                        End If
                        ' Derived as in LoadByItemStamp, from the newest DRItems row of the
                        ' previous header plus one.
                        _OwnerVoyageDayNo = funFixOVDNLast() + 1
                        _ChartererVoyageDayNo = funFixCVDNLast() + 1
                        'myMasterName as string
                        If Reader("MasterName") Is DBNull.Value Then
                            _MasterName = ""
                        Else
                            _MasterName = Reader("MasterName").ToString
                        End If
                        'myCEName as string
                        If Reader("CEName") Is DBNull.Value Then
                            _CEName = ""
                        Else
                            _CEName = Reader("CEName").ToString
                        End If
                        'myCOName as string
                        If Reader("COName") Is DBNull.Value Then
                            _COName = ""
                        Else
                            _COName = Reader("COName").ToString
                        End If
                        'myInitialLat as string
                        If Reader("InitialLat") Is DBNull.Value Then
                            _InitialLat = ""
                        Else
                            _InitialLat = Reader("InitialLat").ToString
                        End If
                        'myInitialLon as string
                        If Reader("InitialLon") Is DBNull.Value Then
                            _InitialLon = ""
                        Else
                            _InitialLon = Reader("InitialLon").ToString
                        End If
                        'myFinalLat as string
                        If Reader("FinalLat") Is DBNull.Value Then
                            _FinalLat = ""
                        Else
                            _FinalLat = Reader("FinalLat").ToString
                        End If
                        'myFinalLon as string
                        If Reader("FinalLon") Is DBNull.Value Then
                            _FinalLon = ""
                        Else
                            _FinalLon = Reader("FinalLon").ToString
                        End If
                        'myDistance as single
                        If Reader("Distance") Is DBNull.Value Then
                            _Distance = 0
                        Else
                            _Distance = Reader("Distance")
                        End If
                        'myComments as string
                        If Reader("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = Reader("Comments").ToString
                        End If

                        'myOwnerPrefix as string
                        If Reader("OwnerPrefix") Is DBNull.Value Then
                            _OwnerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        Else
                            _OwnerPrefix = Reader("OwnerPrefix").ToString
                        End If
                        'myOwnerAccessLevel as string
                        If Reader("OwnerAccessLevel") Is DBNull.Value Then
                            _OwnerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        Else
                            _OwnerAccessLevel = Reader("OwnerAccessLevel").ToString
                        End If

                        'myIsComleted as boolean
                        If Reader("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = Reader("IsCompleted")
                        End If
                        'myIsDeleted as boolean
                        If Reader("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = Reader("IsDeleted")
                        End If

                        'myTimeType as string
                        If Reader("DRH_TimeType") Is DBNull.Value Then
                            _TimeType = "LT"
                        Else
                            _TimeType = Reader("DRH_TimeType").ToString
                        End If

                        '----------------------------------------------------------------------
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _IsNew = False    'the reocrd exists since it was loaded
                        _IsEdited = False

                    Else    'the record cannot be found (forces new record)
                        ' No row matched: a new GUID is made but _Number keeps the requested
                        ' DRNumber, the reverse of LoadByItemStamp's not-found case, so a
                        ' following UpdateNew inserts under that Number.
                        _ItemStamp = Guid.NewGuid.ToString
                        _Status = ""
                        _ConnectionString = DatabaseConnectionString
                        _Count = funFixCount()
                        _ItemStampLast = funFixItemStampLast()
                        _DateDRBegin = Date.Today
                        _DateDREnd = Date.Today
                        _HourFrom = ""
                        _HourTo = ""
                        _OwnerVoyageNumber = ""                       'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
                        _ChartererVoyageNumber = "-none-"             'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
                        _OwnerVoyageDayNo = 0
                        _ChartererVoyageDayNo = 0
                        _MasterName = ""
                        _CEName = ""
                        _COName = ""
                        _InitialLat = ""
                        _InitialLon = ""
                        _FinalLat = ""
                        _FinalLon = ""
                        _Distance = 0
                        _Comments = ""
                        _OwnerPrefix = "MA"
                        _OwnerAccessLevel = "5"
                        _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
                        _LocationControl = "T"                       'Owner
                        _IsNew = True                                'used to load an empty record for new
                        _IsEdited = False
                        _IsCompleted = False
                        _IsDeleted = False
                        _TimeType = "LT"


                    End If
                    Reader.Close()
                    Con.Close()

                Catch ex As Exception
                    ' Errors are shown in a message box and swallowed, as in LoadByItemStamp.
                    Con.Close()
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
            End If

        Else
            'The Number is empty (the function is used to check for that usually, but just in case)
            _ItemStamp = Guid.NewGuid.ToString
            ' An empty DRNumber gives the same blank header as an empty ItemStamp.
            _Number = ""
            _ConnectionString = DatabaseConnectionString
            _Count = funFixCount()
            _ItemStampLast = funFixItemStampLast()
            _Status = ""
            _DateDRBegin = Date.Today
            _DateDREnd = Date.Today
            _HourFrom = ""
            _HourTo = ""
            _OwnerVoyageNumber = ""         'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
            _ChartererVoyageNumber = "-none-"        'not needed here-should be fixed from last NAR before being constructed. A thorough check for gaps is needed.
            _OwnerVoyageDayNo = 0
            _ChartererVoyageDayNo = 0
            _MasterName = ""
            _CEName = ""
            _COName = ""
            _InitialLat = ""
            _InitialLon = ""
            _FinalLat = ""
            _FinalLon = ""
            _Distance = 0
            _Comments = ""
            _OwnerPrefix = "MA"
            _OwnerAccessLevel = "5"
            _OpenerPrefix = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
            _OpenerAccessLevel = frmZALVINIA.ZALVINIA.User.AccessLevel
            _LocationControl = "T"        'Owner
            _IsNew = True                 'used to load an empty record for new
            _IsEdited = False
            _IsCompleted = False
            _IsDeleted = False
            _TimeType = "LT"
        End If
    End Sub

    ''' <summary>
    ''' Inserts this header unless a row already has both its ItemStamp and its Number; a row that
    ''' matches only one of the two does not stop the INSERT. After the INSERT an "N" entry is
    ''' written through clsExportLogger with IsFromExport and SyncFileName. If an exception occurs,
    ''' the message is shown and the function ends without a Return, so it yields 0.
    ''' </summary>
    Public Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        'n: Command executed (rows affected)
        '-1: ItemStamp and Number already exist. No command executed
        '-4: Connection String not specified

        If ConnectionString <> "" Then
            Dim ConString As String = ConnectionString       'this is where the class variable value is assigned (or not) and is used to make the connection 
            Dim Con As New SqlClient.SqlConnection(ConString)
            Dim SqlSelect As String = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp AND Number=@Number"
            Dim ComSelect As New SqlClient.SqlCommand(SqlSelect, Con)
            ComSelect.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            ComSelect.Parameters.AddWithValue("@Number", _Number)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = ComSelect.ExecuteReader
                ' The reader is closed before ComInsert runs because, by default, a SqlConnection
                ' cannot execute a second command while a data reader is open on it.
                If Reader.Read = False Then  'The Item is not found, therefore the new record is created
                    Reader.Close()
                    ' The VALUES list names no columns, so its 24 parameters must follow the
                    ' DRHeaders column order exactly; the day numbers, LocationControl and the
                    ' opener fields are not part of it.
                    SqlSelect = "INSERT INTO DRHeaders VALUES (@ItemStamp, @Number, @Count, @Status, @DateDRBegin, @DateDREnd, @HourFrom, @HourTo, @OwnerVoyageNumber, @ChartererVoyageNumber, @MasterName, @CEName, @COName, @InitialLat, @InitialLon, @FinalLat, @FinalLon, @Distance, @Comments, @OwnerPrefix, @OwnerAccessLevel, @IsCompleted, @IsDeleted, @DRH_TimeType)"
                    Dim ComInsert As New SqlClient.SqlCommand(SqlSelect, Con)
                    ComInsert.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ComInsert.Parameters.AddWithValue("@Number", _Number)
                    ComInsert.Parameters.AddWithValue("@Count", _Count)
                    ComInsert.Parameters.AddWithValue("@Status", _Status)
                    ComInsert.Parameters.AddWithValue("@DateDRBegin", _DateDRBegin)
                    ComInsert.Parameters.AddWithValue("@DateDREnd", _DateDREnd)
                    ComInsert.Parameters.AddWithValue("@HourFrom", _HourFrom)
                    ComInsert.Parameters.AddWithValue("@HourTo", _HourTo)
                    ComInsert.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                    ComInsert.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                    ComInsert.Parameters.AddWithValue("@MasterName", _MasterName)
                    ComInsert.Parameters.AddWithValue("@CEName", _CEName)
                    ComInsert.Parameters.AddWithValue("@COName", _COName)
                    ComInsert.Parameters.AddWithValue("@InitialLat", _InitialLat)
                    ComInsert.Parameters.AddWithValue("@InitialLon", _InitialLon)
                    ComInsert.Parameters.AddWithValue("@FinalLat", _FinalLat)
                    ComInsert.Parameters.AddWithValue("@FinalLon", _FinalLon)
                    ComInsert.Parameters.AddWithValue("@Distance", _Distance)
                    ComInsert.Parameters.AddWithValue("@Comments", _Comments)
                    ComInsert.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    ComInsert.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                    ComInsert.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    ComInsert.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    ComInsert.Parameters.AddWithValue("@DRH_TimeType", _TimeType)
                    Dim I As Integer = ComInsert.ExecuteNonQuery
                    Con.Close()


                    'Exporting
                    '---------
                    Dim myExportClass As New clsExportLogger("_clsExDRHeader", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    ' The entry is written only after the INSERT; if logging throws, the Catch
                    ' closes the already closed connection, shows the error and the function
                    ' returns 0 although the row was written.
                    myExportClass.UpdateNewEntry(IsFromExport)
                    '---------


                    Return I
                Else  'the Item has been found-no commands should be executed
                    Reader.Close()
                    Con.Close()
                    ' -1 means a row with this ItemStamp and Number already exists, and nothing
                    ' was changed.
                    Return -1
                End If

            Catch ex As Exception
                Con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        Else : Return -4      'no connectionstring was assigned
        End If
    End Function

    ''' <summary>
    ''' Overwrites every stored column except IsDeleted in the row with this ItemStamp. Returns rows
    ''' affected, -2 when the ItemStamp is not in the table, -4 without a connection string, and 0
    ''' after an error. This method writes no clsExportLogger entry.
    ''' </summary>
    Public Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        'n: Command executed (rows affected)
        '-2: ItemStamp is not found. therefore, no command executed
        '-4: Connection String not specified


        If ConnectionString <> "" Then
            Dim ConString As String = ConnectionString       'this is where the class variable value is assigned (or not) and is used to make the connection 
            Dim Con As New SqlClient.SqlConnection(ConString)
            Dim SqlSelect As String = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            Dim ComSelect As New SqlClient.SqlCommand(SqlSelect, Con)
            ComSelect.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = ComSelect.ExecuteReader
                ' The reader is closed before ComUpdate runs, for the same single-reader reason as
                ' in UpdateNew.
                If Reader.Read Then  'The Item is found, therefore the edit record is created
                    Reader.Close()
                    ' ItemStamp is both set and matched by @ItemStamp, so it never changes;
                    ' IsDeleted, the derived day numbers and the opener fields are not in the SET
                    ' list.
                    SqlSelect = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, Number=@Number, Count=@Count, Status=@Status, DateDRBegin=@DateDRBegin, DateDREnd=@DateDREnd, HourFrom=@HourFrom, HourTo=@HourTo, OwnerVoyageNumber=@OwnerVoyageNumber, ChartererVoyageNumber=@ChartererVoyageNumber, MasterName=@MasterName, CEName=@CEName, COName=@COName, InitialLat=@InitialLat, InitialLon=@InitialLon, FinalLat=@FinalLat, FinalLon=@FinalLon, Distance=@Distance, Comments=@Comments, OwnerPrefix=@OwnerPrefix, OwnerAccessLevel=@OwnerAccessLevel, IsCompleted=@IsCompleted, DRH_TimeType=@DRH_TimeType WHERE ItemStamp=@ItemStamp"
                    Dim ComUpdate As New SqlClient.SqlCommand(SqlSelect, Con)
                    ComUpdate.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ComUpdate.Parameters.AddWithValue("@Number", _Number)
                    ComUpdate.Parameters.AddWithValue("@Count", _Count)
                    ComUpdate.Parameters.AddWithValue("@Status", _Status)
                    ComUpdate.Parameters.AddWithValue("@DateDRBegin", _DateDRBegin)
                    ComUpdate.Parameters.AddWithValue("@DateDREnd", _DateDREnd)
                    ComUpdate.Parameters.AddWithValue("@HourFrom", _HourFrom)
                    ComUpdate.Parameters.AddWithValue("@HourTo", _HourTo)
                    ComUpdate.Parameters.AddWithValue("@OwnerVoyageNumber", _OwnerVoyageNumber)
                    ComUpdate.Parameters.AddWithValue("@ChartererVoyageNumber", _ChartererVoyageNumber)
                    ComUpdate.Parameters.AddWithValue("@MasterName", _MasterName)
                    ComUpdate.Parameters.AddWithValue("@CEName", _CEName)
                    ComUpdate.Parameters.AddWithValue("@COName", _COName)
                    ComUpdate.Parameters.AddWithValue("@InitialLat", _InitialLat)
                    ComUpdate.Parameters.AddWithValue("@InitialLon", _InitialLon)
                    ComUpdate.Parameters.AddWithValue("@FinalLat", _FinalLat)
                    ComUpdate.Parameters.AddWithValue("@FinalLon", _FinalLon)
                    ComUpdate.Parameters.AddWithValue("@Distance", _Distance)
                    ComUpdate.Parameters.AddWithValue("@Comments", _Comments)
                    ComUpdate.Parameters.AddWithValue("@OwnerPrefix", _OwnerPrefix)
                    ComUpdate.Parameters.AddWithValue("@OwnerAccessLevel", _OwnerAccessLevel)
                    ComUpdate.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    ComUpdate.Parameters.AddWithValue("@DRH_TimeType", _TimeType)
                    Dim I As Integer = ComUpdate.ExecuteNonQuery
                    Con.Close()

                    Return I
                Else  'the item is not found-no commands should be executed
                    Reader.Close()
                    Con.Close()
                    ' -2 means no row has this ItemStamp, so a header not yet stored has to go
                    ' through UpdateNew.
                    Return -2
                End If

            Catch ex As Exception
                Con.Close()
                ' After an error the message is shown and the function returns 0.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else : Return -4      'no connectionstring was assigned
        End If
    End Function

    ''' <summary>
    ''' Soft-deletes the row by setting IsDeleted, keeping it in the table. Returns rows affected,
    ''' -3 when the ItemStamp is absent, -4 without a connection string and 0 after an error; a
    ''' successful UPDATE also writes a "D" entry.
    ''' </summary>
    Public Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        'n: Command executed (rows affected)
        '-3: ItemStamp not found. Nothing to delete
        '-4: connection string not specified
        If ConnectionString <> "" Then
            Dim ConString As String = ConnectionString       'this is where the class variable value is assigned (or not) and is used to make the connection 
            Dim Con As New SqlClient.SqlConnection(ConString)
            Dim SqlSelect As String = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            Dim ComSelect As New SqlClient.SqlCommand(SqlSelect, Con)
            ComSelect.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = ComSelect.ExecuteReader
                If Reader.Read Then  'The Item is found, therefore the object can be deleted
                    Reader.Close()
                    ' Only IsDeleted changes, since ItemStamp is assigned its own value.
                    SqlSelect = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim ComUpdate As New SqlClient.SqlCommand(SqlSelect, Con)
                    ' The field is set before the parameter is added so memory and table agree,
                    ' and it stays True even if ExecuteNonQuery then throws.
                    _IsDeleted = True
                    ComUpdate.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ComUpdate.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim I As Integer = ComUpdate.ExecuteNonQuery
                    Con.Close()

                    'Exporting
                    '---------
                    Dim myExportClass As New clsExportLogger("_clsExDRHeader", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    ' The entry is written only after the UPDATE ran, with action code "D".
                    myExportClass.UpdateNewEntry(IsFromExport)
                    '---------

                    Return I
                Else  'the item is not found-no commands should be executed
                    Reader.Close()
                    Con.Close()
                    ' -3 means no row has this ItemStamp, and _IsDeleted is left as it was.
                    Return -3
                End If

            Catch ex As Exception
                Con.Close()
                ' After an error the function returns 0, and _IsDeleted may already be True.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else : Return -4      'no connectionstring was assigned
        End If
    End Function

    ''' <summary>
    ''' Mirror of UpdateDelete: clears IsDeleted on the row with this ItemStamp and writes a "U"
    ''' entry, with the same codes, -3 for a missing row and -4 for no connection string.
    ''' </summary>
    Public Function UpdateUnDelete(Optional ByVal IsFromExport As Boolean = False, Optional ByVal SyncFileName As String = "") As Integer
        'n: Command executed (rows affected)
        '-3: ItemStamp not found. Nothing to undelete
        '-4: Connection string not specified

        If ConnectionString <> "" Then
            Dim ConString As String = ConnectionString       'this is where the class variable value is assigned (or not) and is used to make the connection 
            Dim Con As New SqlClient.SqlConnection(ConString)
            Dim SqlSelect As String = "SELECT * FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            Dim ComSelect As New SqlClient.SqlCommand(SqlSelect, Con)
            ComSelect.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = ComSelect.ExecuteReader
                If Reader.Read Then  'The record is found
                    Reader.Close()
                    SqlSelect = "UPDATE DRHeaders SET ItemStamp=@ItemStamp, IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim ComUpdate As New SqlClient.SqlCommand(SqlSelect, Con)
                    ' The field is cleared first and stays False even if the UPDATE then fails.
                    _IsDeleted = False
                    ComUpdate.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ComUpdate.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim I As Integer = ComUpdate.ExecuteNonQuery
                    Con.Close()

                    'Exporting
                    '---------
                    Dim myExportClass As New clsExportLogger("_clsExDRHeader", _ItemStamp, "U", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", SyncFileName, "")
                    myExportClass.UpdateNewEntry(IsFromExport)
                    '---------

                    Return I
                Else  'the item is not found-no commands should be executed
                    Reader.Close()
                    Con.Close()
                    Return -3
                End If

            Catch ex As Exception
                Con.Close()
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else : Return -4      'no connectionstring was assigned
        End If
    End Function

    ''' <summary>
    ''' Writes an "N" entry for this ItemStamp with an empty sync file name and IsFromExport False;
    ''' unlike UpdateNew it runs no INSERT and does not check whether the row exists.
    ''' </summary>
    Public Sub ExportAsNew()
        ''Exporting
        ''---------
        Dim myExportClass As New clsExportLogger("_clsExDRHeader", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, ConnectionString, "", "", "")
        myExportClass.UpdateNewEntry(False)
        ''---------
    End Sub


    ''' <summary>
    ''' Returns the next Count: the largest stored Count plus one, or 1 for an empty table, and 0
    ''' when the top value is null, the query fails or no connection string is set. SQL Server sorts
    ''' nulls lowest, so with DESC the first row is null only when every Count is null. Deleted rows
    ''' are included, so their Counts are not reused. Example: stored Counts 40, 41 and 42 give 43.
    ''' </summary>
    Private Function funFixCount() As Integer
        Dim myCount As Integer = 0
        If _ConnectionString <> "" Then
            Dim Con As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql As String = "SELECT Count FROM DRHeaders ORDER BY Count DESC"
            Dim Com As New SqlClient.SqlCommand(Sql, Con)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = Com.ExecuteReader
                If Reader.Read Then    'check if table is empty
                    If Reader("Count") Is DBNull.Value Then
                        myCount = 0
                    Else
                        ' The reader value is converted implicitly before one is added.
                        myCount = Reader("Count") + 1
                    End If
                Else
                    myCount = 1
                End If
                Reader.Close()
                Con.Close()

            Catch ex As Exception
                ' On failure the message is shown and myCount stays 0.
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return myCount

    End Function

    ''' <summary>
    ''' Finds the ItemStamp of the highest-Count header below _Count whose IsDeleted is 'False';
    ''' rows with a null IsDeleted do not pass that test and are skipped. Returns an empty string
    ''' when no such row exists, the connection string is empty or the query fails. Example: live
    ''' Counts 38 and 40, a deleted Count 41 and _Count 42 give the ItemStamp of Count 40.
    ''' </summary>
    Private Function funFixItemStampLast() As String
        Dim myItemStamp As String = "" 'This value will be altered if the connection string is valid and if a record is found
        'the connection string is a class variable. This function works when the variable is set through initialization 
        ' or through loading by ItemStamp or by Number, and some connectionstring has been initially assigned (some database connection path)
        If _ConnectionString <> "" Then
            Dim Con As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql As String = "SELECT ItemStamp, Count FROM DRHeaders WHERE IsDeleted='False' AND Count<@MyCount ORDER BY Count DESC"
            Dim Com As New SqlClient.SqlCommand(Sql, Con)
            ' _Count must already hold this header's Count; with the fallback Count 0, no positive
            ' Count qualifies and the result is empty.
            Com.Parameters.AddWithValue("@MyCount", _Count)
            Try
                Con.Open()
                Dim Reader As SqlClient.SqlDataReader = Com.ExecuteReader
                If Reader.Read Then    'check if table is empty
                    If Reader("Count") Is DBNull.Value Then
                        myItemStamp = ""
                    Else
                        myItemStamp = Reader("ItemStamp").ToString
                    End If
                Else
                    myItemStamp = ""
                End If
                Reader.Close()
                Con.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return myItemStamp

    End Function

    ''' <summary>
    ''' Returns the OwnerVoyageDayNo of the highest-Count DRItems row whose OwnerNumber equals the
    ''' Number of the header named by _ItemStampLast, or 0 when nothing matches. Two queries on
    ''' separate connections do this: the first turns _ItemStampLast into that Number, the second
    ''' reads the day number; callers add one. Example: previous Number "AB-0041" whose newest item
    ''' has day 6 gives 6, and the loaded header gets 7.
    ''' </summary>
    Private Function funFixOVDNLast() As Integer
        '_ItemstampLast is found first
        'then ItemStamp (DRHeaders) is found based on the _ItemStampLast
        Dim myOVDNLast As Integer = 0
        Dim myNumberLast As String = ""
        If _ConnectionString <> "" Then
            Dim Con1 As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql1 As String = "SELECT ItemStamp, Number  FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            Dim Com1 As New SqlClient.SqlCommand(Sql1, Con1)
            Com1.Parameters.AddWithValue("@ItemStamp", _ItemStampLast)
            Try
                Con1.Open()
                Dim Reader1 As SqlClient.SqlDataReader = Com1.ExecuteReader
                ' When no row has _ItemStampLast, including when it is empty, myNumberLast stays
                ' an empty string.
                If Reader1.Read Then   'check if tables are empty or not. If it's not then check if ownerNO is null
                    If Reader1("Number") Is DBNull.Value Then
                        myNumberLast = ""
                    Else
                        myNumberLast = Reader1("Number").ToString
                    End If
                Else
                    myNumberLast = ""
                End If
                Reader1.Close()
                Con1.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' This query runs even when the first one found nothing or failed, and then uses the
            ' empty string as OwnerNumber.
            Dim Con2 As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql2 As String = "SELECT OwnerNumber, Count, OwnerVoyageDayNo  FROM DRItems WHERE OwnerNumber=@OwnerNumber ORDER BY Count DESC"
            Dim Com2 As New SqlClient.SqlCommand(Sql2, Con2)
            Com2.Parameters.AddWithValue("@OwnerNumber", myNumberLast)
            Try
                Con2.Open()
                Dim Reader2 As SqlClient.SqlDataReader = Com2.ExecuteReader
                ' Only the first row, the one with the highest Count for that OwnerNumber, is
                ' used.
                If Reader2.Read Then   'check if tables are empty or not. If it's not then check if ownerNO is null
                    If Reader2("OwnerVoyageDayNo") Is DBNull.Value Then
                        myOVDNLast = 0
                    Else
                        myOVDNLast = Reader2("OwnerVoyageDayNo")
                    End If
                Else
                    myOVDNLast = 0
                End If
                Reader2.Close()
                Con2.Close()

            Catch ex As Exception
                ' A failure here shows a message and keeps myOVDNLast at 0.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Return myOVDNLast

    End Function

    ''' <summary>
    ''' Same two-step lookup as funFixOVDNLast, but it returns ChartererVoyageDayNo; DRItems rows
    ''' are still matched on OwnerNumber against the previous header's Number.
    ''' </summary>
    Private Function funFixCVDNLast() As Integer
        Dim myCVDNLast As Integer = 0
        Dim myNumberLast As String = ""
        If _ConnectionString <> "" Then
            Dim Con1 As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql1 As String = "SELECT ItemStamp, Number  FROM DRHeaders WHERE ItemStamp=@ItemStamp"
            Dim Com1 As New SqlClient.SqlCommand(Sql1, Con1)
            Com1.Parameters.AddWithValue("@ItemStamp", _ItemStampLast)
            Try
                Con1.Open()
                Dim Reader1 As SqlClient.SqlDataReader = Com1.ExecuteReader
                If Reader1.Read Then   'check if tables are empty or not. If it's not then check if ownerNO is null
                    If Reader1("Number") Is DBNull.Value Then
                        myNumberLast = ""
                    Else
                        myNumberLast = Reader1("Number").ToString
                    End If
                Else
                    myNumberLast = ""
                End If
                Reader1.Close()
                Con1.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Dim Con2 As New SqlClient.SqlConnection(_ConnectionString)
            Dim Sql2 As String = "SELECT OwnerNumber, Count, ChartererVoyageDayNo FROM DRItems WHERE OwnerNumber=@OwnerNumber ORDER BY Count DESC"
            Dim Com2 As New SqlClient.SqlCommand(Sql2, Con2)
            Com2.Parameters.AddWithValue("@OwnerNumber", myNumberLast)
            Try
                Con2.Open()
                Dim Reader2 As SqlClient.SqlDataReader = Com2.ExecuteReader
                ' A null ChartererVoyageDayNo on the newest item gives 0, as does having no
                ' matching item.
                If Reader2.Read Then   'check if tables are empty or not. If it's not then check if ownerNO is null
                    If Reader2("ChartererVoyageDayNo") Is DBNull.Value Then
                        myCVDNLast = 0
                    Else
                        myCVDNLast = Reader2("ChartererVoyageDayNo")
                    End If
                Else
                    myCVDNLast = 0
                End If
                Reader2.Close()
                Con2.Close()

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Return myCVDNLast

    End Function

    ''' <summary>
    ''' Builds the header number from the upper-cased vessel prefix, a hyphen and _Count zero-padded
    ''' to four digits. Example: prefix "ab" with _Count 7 gives "AB-0007", and with _Count 123
    ''' gives "AB-0123". A Count of five or more digits matches no Case, so the result ends at the
    ''' hyphen, as in "AB-".
    ''' </summary>
    Private Function funFixNumber(ByVal VesselPrefix As String) As String
        Dim myCountExt As String = ""
        Select Case _Count.ToString.Length   'This is a class variable BUT the value is assigned here, at first instance
            Case 0
                myCountExt = "0000"
            Case 1
                myCountExt = "000" & _Count.ToString
            Case 2
                myCountExt = "00" & _Count.ToString
            Case 3
                myCountExt = "0" & _Count.ToString
            Case 4
                myCountExt = _Count.ToString
        End Select
        ' ToUpper uses the current culture's casing rules.
        Return VesselPrefix.ToUpper & "-" & myCountExt
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose has run; the class holds nothing else that this pattern releases.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The disposing branch is empty, so the method only records that disposal happened.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Calls the overridable overload with True and then asks the runtime not to finalize this
    ''' object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
