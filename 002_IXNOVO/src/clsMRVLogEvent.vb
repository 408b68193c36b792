''' <summary>
''' One log event and its comma-separated line. LogRecord stays empty until GenerateLogEntry runs.
''' </summary>
Public Class clsMRVLogEvent
    Implements IDisposable

    ''' <summary>
    ''' Set once by Dispose(Boolean) and never cleared. Nothing else in the class reads it, so the
    ''' properties and GenerateLogEntry behave the same before and after disposal.
    ''' </summary>
    Private disposedValue As Boolean

    ''' <summary>
    ''' No resources are held, so this only marks the object as disposed.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Repeat calls pass through this check, and the flag below is set either way, so calling
        ' Dispose more than once leaves the object in the same state as a single call.
        If Not disposedValue Then
        End If

        disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' True marks an explicit call, as in the usual .NET dispose pattern; a subclass that
        ' overrides Dispose(Boolean) has its cleanup run from here.
        Dispose(True)
        ' The class declares no finalizer, so suppressing finalization only has an effect for a
        ' derived type that adds one.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Header for LogRecord. Its 31 column names follow the field order in GenerateLogEntry, so a
    ''' field added or moved in one place must be changed in the other.
    ''' </summary>
    Private _LogRecordMatrix As String
    ''' <summary>
    ''' Replacing this text does not change what GenerateLogEntry writes, which is always the same
    ''' 31 fields in a fixed order, so any header set here must keep those columns to stay aligned
    ''' with LogRecord.
    ''' </summary>
    Public Property LogRecordMatrix As String
        Get
            Return _LogRecordMatrix
        End Get
        Set(value As String)
            _LogRecordMatrix = value
        End Set
    End Property

    Private _LogRecord As String
    ''' <summary>
    ''' Holds the line from the last GenerateLogEntry call. It is not rebuilt when a property
    ''' changes, so call GenerateLogEntry after the last assignment and before reading it; a value
    ''' set here directly is overwritten by the next call.
    ''' </summary>
    Public Property LogRecord As String
        Get
            Return _LogRecord
        End Get
        Set(value As String)
            _LogRecord = value
        End Set
    End Property

    Private _IMO As Integer
    ''' <summary>
    ''' Written with plain Integer.ToString and no padding, so the default 0 appears as "0" in the
    ''' first column.
    ''' </summary>
    Public Property IMO As Integer
        Get
            Return _IMO
        End Get
        Set(value As Integer)
            _IMO = value
        End Set
    End Property

    Private _DateEvent As Date
    ''' <summary>
    ''' Only the date part reaches the record, through ToShortDateString; any time portion stored
    ''' here is dropped, and the time of day comes from TimeEvent instead.
    ''' </summary>
    Public Property DateEvent As Date
        Get
            Return _DateEvent
        End Get
        Set(value As Date)
            _DateEvent = value
        End Set
    End Property

    Private _TimeEvent As String
    ''' <summary>
    ''' Free text with no format check. It is written as stored, or wrapped in quotes only if it
    ''' holds a comma, so "12:30" goes out unchanged.
    ''' </summary>
    Public Property TimeEvent As String
        Get
            Return _TimeEvent
        End Get
        Set(value As String)
            _TimeEvent = value
        End Set
    End Property

    Private _VoyageFrom As String
    Public Property VoyageFrom As String
        Get
            Return _VoyageFrom
        End Get
        Set(value As String)
            _VoyageFrom = value
        End Set
    End Property

    Private _VoyageTo As String
    Public Property VoyageTo As String
        Get
            Return _VoyageTo
        End Get
        Set(value As String)
            _VoyageTo = value
        End Set
    End Property

    Private _EventTitle As String
    Public Property EventTitle As String
        Get
            Return _EventTitle
        End Get
        Set(value As String)
            _EventTitle = value
        End Set
    End Property

    Private _TimeSincePreviousReport As Single
    ''' <summary>
    ''' These Single values use the default ToString, so unlike the "F3" columns their decimals are
    ''' not fixed: 2.5 is written "2.5" and 0 is written "0".
    ''' </summary>
    Public Property TimeSincePreviousReport As Single
        Get
            Return _TimeSincePreviousReport
        End Get
        Set(value As Single)
            _TimeSincePreviousReport = value
        End Set
    End Property

    Private _TimeAnchoring As Single
    Public Property TimeAnchoring As Single
        Get
            Return _TimeAnchoring
        End Get
        Set(value As Single)
            _TimeAnchoring = value
        End Set
    End Property

    Private _Distance As Single
    Public Property Distance As Single
        Get
            Return _Distance
        End Get
        Set(value As Single)
            _Distance = value
        End Set
    End Property

    Private _LatitudeDegree As Integer
    ''' <summary>
    ''' Degrees and minutes are kept apart. A latitude of 12 degrees 5.5 minutes is written as "12"
    ''' in one column and "05.50" in the next, with no range check on either value.
    ''' </summary>
    Public Property LatitudeDegree As Integer
        Get
            Return _LatitudeDegree
        End Get
        Set(value As Integer)
            _LatitudeDegree = value
        End Set
    End Property

    Private _LatitudeMinutes As Single
    Public Property LatitudeMinutes As Single
        Get
            Return _LatitudeMinutes
        End Get
        Set(value As Single)
            _LatitudeMinutes = value
        End Set
    End Property

    Private _LatitudeNorthSouth As String
    ''' <summary>
    ''' Written as stored, without going through CsvField, so the empty default yields an empty
    ''' column between the minutes and the longitude degrees.
    ''' </summary>
    Public Property LatitudeNorthSouth As String
        Get
            Return _LatitudeNorthSouth
        End Get
        Set(value As String)
            _LatitudeNorthSouth = value
        End Set
    End Property

    Private _LongitudeDegree As Integer
    Public Property LongitudeDegree As Integer
        Get
            Return _LongitudeDegree
        End Get
        Set(value As Integer)
            _LongitudeDegree = value
        End Set
    End Property

    Private _LongitudeMinutes As Single
    Public Property LongitudeMinutes As Single
        Get
            Return _LongitudeMinutes
        End Get
        Set(value As Single)
            _LongitudeMinutes = value
        End Set
    End Property

    Private _LongitudeEastWest As String
    ''' <summary>
    ''' Like LatitudeNorthSouth, this hemisphere letter is written as stored, without quoting; the
    ''' empty default leaves the column blank.
    ''' </summary>
    Public Property LongitudeEastWest As String
        Get
            Return _LongitudeEastWest
        End Get
        Set(value As String)
            _LongitudeEastWest = value
        End Set
    End Property

    Private _WindForceBft As Integer
    Public Property WindForceBft As Integer
        Get
            Return _WindForceBft
        End Get
        Set(value As Integer)
            _WindForceBft = value
        End Set
    End Property

    Private _CargoMt As Double
    ''' <summary>
    ''' Written with "F3", so a cargo of 1500 becomes "1500.000" and 0 becomes "0.000".
    ''' </summary>
    Public Property CargoMt As Double
        Get
            Return _CargoMt
        End Get
        Set(value As Double)
            _CargoMt = value
        End Set
    End Property

    Private _Passengers As Integer
    Public Property Passengers As Integer
        Get
            Return _Passengers
        End Get
        Set(value As Integer)
            _Passengers = value
        End Set
    End Property

    Private _MEConsumptionHFO As Double
    ''' <summary>
    ''' The nine consumption values, for ME, AE and boiler across HFO, LFO and MGO, each fill their
    ''' own column in that order, every one formatted with "F3".
    ''' </summary>
    Public Property MEConsumptionHFO As Double
        Get
            Return _MEConsumptionHFO
        End Get
        Set(value As Double)
            _MEConsumptionHFO = value
        End Set
    End Property

    Private _MEConsumptionLFO As Double
    Public Property MEConsumptionLFO As Double
        Get
            Return _MEConsumptionLFO
        End Get
        Set(value As Double)
            _MEConsumptionLFO = value
        End Set
    End Property

    Private _MEConsumptionMGO As Double
    Public Property MEConsumptionMGO As Double
        Get
            Return _MEConsumptionMGO
        End Get
        Set(value As Double)
            _MEConsumptionMGO = value
        End Set
    End Property

    Private _AEConsumptionHFO As Double
    Public Property AEConsumptionHFO As Double
        Get
            Return _AEConsumptionHFO
        End Get
        Set(value As Double)
            _AEConsumptionHFO = value
        End Set
    End Property

    Private _AEConsumptionLFO As Double
    Public Property AEConsumptionLFO As Double
        Get
            Return _AEConsumptionLFO
        End Get
        Set(value As Double)
            _AEConsumptionLFO = value
        End Set
    End Property

    Private _AEConsumptionMGO As Double
    Public Property AEConsumptionMGO As Double
        Get
            Return _AEConsumptionMGO
        End Get
        Set(value As Double)
            _AEConsumptionMGO = value
        End Set
    End Property

    Private _BoilerConsumptionHFO As Double
    Public Property BoilerConsumptionHFO As Double
        Get
            Return _BoilerConsumptionHFO
        End Get
        Set(value As Double)
            _BoilerConsumptionHFO = value
        End Set
    End Property

    Private _BoilerConsumptionLFO As Double
    Public Property BoilerConsumptionLFO As Double
        Get
            Return _BoilerConsumptionLFO
        End Get
        Set(value As Double)
            _BoilerConsumptionLFO = value
        End Set
    End Property

    Private _BoilerConsumptionMGO As Double
    Public Property BoilerConsumptionMGO As Double
        Get
            Return _BoilerConsumptionMGO
        End Get
        Set(value As Double)
            _BoilerConsumptionMGO = value
        End Set
    End Property

    Private _HFOROB As Double
    ''' <summary>
    ''' The three remaining-on-board values are taken as given. Nothing in this class derives them
    ''' from the consumption fields or checks them against those fields.
    ''' </summary>
    Public Property HFOROB As Double
        Get
            Return _HFOROB
        End Get
        Set(value As Double)
            _HFOROB = value
        End Set
    End Property

    Private _LFOROB As Double
    Public Property LFOROB As Double
        Get
            Return _LFOROB
        End Get
        Set(value As Double)
            _LFOROB = value
        End Set
    End Property

    Private _MGOROB As Double
    Public Property MGOROB As Double
        Get
            Return _MGOROB
        End Get
        Set(value As Double)
            _MGOROB = value
        End Set
    End Property

    Private _Remarks As String
    Public Property Remarks As String
        Get
            Return _Remarks
        End Get
        Set(value As String)
            _Remarks = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the header and zero or empty defaults. TimeEvent starts as "00:00" and DateEvent as the
    ''' local date until they are set.
    ''' </summary>
    Sub New() ' Constructeur sans params
        ' Thirty-one names joined by thirty commas, matching the thirty separators that
        ' GenerateLogEntry places between its fields.
        _LogRecordMatrix = "IMO,Date_UTC,Time_UTC,Voyage_From,Voyage_To,Event,Time_Since_Previous_Report,Time_Elapsed_Anchoring,Distance,Latitude_Degree,Latitude_Minutes,Latitude_North_South,Longitude_Degree,Longitude_Minutes,Longitude_East_West,Wind_Force_Bft,Cargo_Mt,Passengers,ME_Consumption_HFO,ME_Consumption_LFO,ME_Consumption_MGO,AE_Consumption_HFO,AE_Consumption_LFO,AE_Consumption_MGO,Boiler_Consumption_HFO,Boiler_Consumption_LFO,Boiler_Consumption_MGO,HFO_ROB,LFO_ROB,MGO_ROB,Remarks"
        _LogRecord = ""
        ' Numeric defaults are zero, so an unset number still writes a value such as "0" or
        ' "0.000" rather than leaving its column empty.
        _IMO = 0
        _DateEvent = Date.Today
        _TimeEvent = "00:00"
        ' Text defaults are empty strings rather than Nothing, so a fresh object produces empty
        ' text columns and the non-CsvField hemisphere columns never concatenate Nothing.
        _VoyageFrom = ""
        _VoyageTo = ""
        _EventTitle = ""
        _TimeSincePreviousReport = 0
        _TimeAnchoring = 0
        _Distance = 0
        _LatitudeDegree = 0
        _LatitudeMinutes = 0
        _LatitudeNorthSouth = ""
        _LongitudeDegree = 0
        _LongitudeMinutes = 0
        _LongitudeEastWest = ""
        _WindForceBft = 0
        _CargoMt = 0
        _Passengers = 0
        _MEConsumptionHFO = 0
        _MEConsumptionLFO = 0
        _MEConsumptionMGO = 0
        _AEConsumptionHFO = 0
        _AEConsumptionLFO = 0
        _AEConsumptionMGO = 0
        _BoilerConsumptionHFO = 0
        _BoilerConsumptionLFO = 0
        _BoilerConsumptionMGO = 0
        _HFOROB = 0
        _LFOROB = 0
        _MGOROB = 0
        _Remarks = ""
    End Sub

    ''' <summary>
    ''' Builds the record in LogRecordMatrix order. Text fields such as VoyageFrom, VoyageTo,
    ''' EventTitle, TimeEvent and Remarks are quoted when they hold a comma, so every later column
    ''' stays in place.
    ''' </summary>
    Sub GenerateLogEntry()
        ' Replace(",", ".") turns a decimal comma from the current culture into a point, so
        ' numbers never add columns. The date from ToShortDateString still follows the current
        ' culture. "F3" gives three decimals (1.23456 becomes "1.235"), and "00.00" pads minutes
        ' to two digits (5.5 becomes "05.50").
        _LogRecord = _IMO.ToString _
            & "," & _DateEvent.ToShortDateString _
            & "," & CsvField(_TimeEvent) _
            & "," & CsvField(_VoyageFrom) _
            & "," & CsvField(_VoyageTo) _
            & "," & CsvField(_EventTitle) _
            & "," & _TimeSincePreviousReport.ToString.Replace(",", ".") _
            & "," & _TimeAnchoring.ToString.Replace(",", ".") _
            & "," & _Distance.ToString.Replace(",", ".") _
            & "," & _LatitudeDegree.ToString _
            & "," & _LatitudeMinutes.ToString("00.00").Replace(",", ".") _
            & "," & _LatitudeNorthSouth _
            & "," & _LongitudeDegree.ToString _
            & "," & _LongitudeMinutes.ToString("00.00").Replace(",", ".") _
            & "," & _LongitudeEastWest _
            & "," & _WindForceBft.ToString _
            & "," & _CargoMt.ToString("F3").Replace(",", ".") _
            & "," & _Passengers.ToString _
            & "," & _MEConsumptionHFO.ToString("F3").Replace(",", ".") _
            & "," & _MEConsumptionLFO.ToString("F3").Replace(",", ".") _
            & "," & _MEConsumptionMGO.ToString("F3").Replace(",", ".") _
            & "," & _AEConsumptionHFO.ToString("F3").Replace(",", ".") _
            & "," & _AEConsumptionLFO.ToString("F3").Replace(",", ".") _
            & "," & _AEConsumptionMGO.ToString("F3").Replace(",", ".") _
            & "," & _BoilerConsumptionHFO.ToString("F3").Replace(",", ".") _
            & "," & _BoilerConsumptionLFO.ToString("F3").Replace(",", ".") _
            & "," & _BoilerConsumptionMGO.ToString("F3").Replace(",", ".") _
            & "," & _HFOROB.ToString("F3").Replace(",", ".") _
            & "," & _LFOROB.ToString("F3").Replace(",", ".") _
            & "," & _MGOROB.ToString("F3").Replace(",", ".") _
            & "," & CsvField(Remarks)
    End Sub

    ''' <summary>
    ''' Makes one text value fit a single comma-separated column. The method is Shared and reads no
    ''' instance state, so its result depends only on the argument.
    ''' </summary>
    Private Shared Function CsvField(value As String) As String
        ' A property set to Nothing becomes an empty column here, instead of failing on the
        ' Contains call below.
        If value Is Nothing Then Return ""
        ' Only a comma triggers quoting. Text holding quote marks but no comma, such as say "hi",
        ' is returned exactly as given.
        If Not value.Contains(",") Then Return value
        ' Inner quotes are doubled before the value is wrapped. For example, Port A, "B" becomes
        ' "Port A, ""B""", which a CSV reader turns back into the original text while counting it
        ' as one column.
        Return """" & value.Replace("""", """""") & """"
    End Function

End Class
