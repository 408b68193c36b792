' Holds every value entered for one DR item and the collections of operations, deliveries,
' surveys, documents and stoppages attached to it. The parameterless constructor leaves every
' field at its language default, so strings and all child objects stay Nothing and every flag is
' False. The header constructor is the path that builds a usable item. It gives the item a fresh
' GUID stamp and copies the connection string, number, opener details, dates and voyage day
' numbers from the clsDRHeader. It then fills placeholder defaults and creates the reference
' matrices before the child collections, each keyed by that stamp. The properties are plain
' pass-throughs with no validation, so every rule about formats and ranges lives in the callers.
Partial Public Class clsDRItem
    Implements IDisposable

#Region "Declaration"
    ' Local variables that contain data
    Private _ItemStamp As String
    ''' <summary>
    ''' Copied from the header's Number and passed to the fuel, oil and cargo operations objects, so
    ''' all of them are built with the same owner number.
    ''' </summary>
    Private _OwnerNumber As String
    ''' <summary>
    ''' Filled by funFixCount in the header constructor, not taken from the header.
    ''' </summary>
    Private _Count As Integer
    ''' <summary>
    ''' Holds the nType argument, documented as "S" or "P". It is forwarded to the fuel, oil and
    ''' cargo operations objects, so it must be set before they are built.
    ''' </summary>
    Private _Type As String
    ''' <summary>
    ''' The header constructor always sets the owner prefix to "MA" and the owner access level to
    ''' the string "5", whatever the header holds. Only the opener pair below comes from the header.
    ''' </summary>
    Private _OwnerPrefix As String
    Private _OwnerAccessLevel As String
    Private _OpenerPrefix As String
    Private _OpenerAccessLevel As String
    ''' <summary>
    ''' Set to "M" for every item built from a header. It is stored as a string code and is not
    ''' checked here.
    ''' </summary>
    Private _LocationControl As String

    ''' <summary>
    ''' The header constructor starts a new item with IsNew True and every other state flag False.
    ''' Nothing in this class changes these flags afterwards, so callers own all transitions.
    ''' </summary>
    Private _IsNew As Boolean
    Private _IsEdited As Boolean
    Private _IsDeleted As Boolean
    Private _IsCompleted As Boolean
    ''' <summary>
    ''' The three role flags MA, CE and CO follow the same split as the CommentsXX and ExtraDataXX
    ''' pairs. None of the setters derives IsCompleted from them.
    ''' </summary>
    Private _IsMACompleted As Boolean
    Private _IsCECompleted As Boolean
    Private _IsCOCompleted As Boolean

    Private _OwnerVoyageNumber As String
    Private _ChartererVoyageNumber As String

    ' Keep entry Database connection string.
    Private _ConnectionString As String

    ''' <summary>
    ''' Both dates are copied from the header's DateDRBegin and DateDREnd when the item is created.
    ''' Later edits to the header do not flow back into these copies.
    ''' </summary>
    Private _DateBegin As Date
    Private _DateEnd As Date
    Private _TimeZone As Integer
    ''' <summary>
    ''' Hours are kept as free strings and start empty. No format is parsed or checked anywhere in
    ''' this class.
    ''' </summary>
    Private _HourBegin As String
    Private _HourEnd As String
    Private _OwnerVoyageDayNo As Integer
    Private _ChartererVoyageDayNo As Integer

    ' Weather
    Private _WeatherGeneral As String
    ''' <summary>
    ''' Text weather fields start as "-" and numeric ones as 0, so an item that was never edited
    ''' still has non-empty text.
    ''' </summary>
    Private _WeatherWind As String
    Private _WeatherWindForce As Integer
    Private _WeatherHullDirection As String
    Private _WeatherSeaState As Integer

    ' Master's added
    Private _HourEOSP As String
    Private _HourCOSP As String
    Private _HourBerthed As String
    Private _HourUnberthed As String
    Private _HourNOR As String
    ''' <summary>
    ''' Distance is numeric, while NextPortDistance below is a String that starts as "0". Any
    ''' conversion between the two is left to callers.
    ''' </summary>
    Private _Distance As Single
    Private _PilotsNo As Integer
    Private _TugsNo As Integer
    ''' <summary>
    ''' Port and next-port names, and AnchorOperation, start as the literal "-none-", but PortCode
    ''' starts as "". A test for "no port" has to check the right sentinel for each field.
    ''' </summary>
    Private _PortName As String
    Private _PortCode As String
    Private _NextPortName As String
    ''' <summary>
    ''' Starts equal to the header's DateDREnd rather than an empty date.
    ''' </summary>
    Private _NextPortETA As Date
    Private _NextPortDistance As String
    Private _AnchorOperation As String
    Private _HourAnchor As String

    Private _CommentsMA As String
    Private _CommentsCE As String
    Private _CommentsCO As String

    ' Cargo operation
    Private _DateDiscBegin As Date
    Private _DateDiscEnd As Date
    Private _DateLoadBegin As Date
    Private _DateLoadEnd As Date
    Private _HourDiscBegin As String
    Private _HourDiscEnd As String
    Private _HourLoadBegin As String
    Private _HourLoadEnd As String

    Private _GarbageDischarged As Single
    Private _FWSupplied As Single
    Private _FWOnBoard As Single
    Private _TotalCargoOnBoard As Single
    Private _DWTCarried As Single
    ''' <summary>
    ''' WaterDensity is the only numeric field here that defaults to 1.0 instead of 0.0.
    ''' </summary>
    Private _WaterDensity As Single
    Private _FreeDWT As Single
    Private _FreeVolume As Single
    Private _DraftAFT As Single
    Private _DraftFWD As Single

    Private _ExtraDataMA1 As String
    Private _ExtraDataMA2 As String
    ''' <summary>
    ''' The CE extras are Single while the MA and CO extras are String. Code that treats the six
    ''' extras alike has to convert these two.
    ''' </summary>
    Private _ExtraDataCE1 As Single
    Private _ExtraDataCE2 As Single
    Private _ExtraDataCO1 As String
    Private _ExtraDataCO2 As String


    Private _WeatherFactor As Single

    ''' <summary>
    ''' Defaults to "LT" for items built from a header.
    ''' </summary>
    Private _TimeType As String

    ''' <summary>
    ''' These reference objects are public fields. The header constructor creates each one from the
    ''' connection string. The parameterless constructor leaves them Nothing, so code using an item
    ''' created that way must build them first.
    ''' </summary>
    Public EnginesMatrix As clsEngineDevices
    Public FuelsMatrix As clsFuels
    Public OilsMatrix As clsOils
    Public CargoesMatrix As clsCargoes

    ''' <summary>
    ''' Each child collection receives this item's stamp and connection string when it is built, and
    ''' is Nothing on an item made with the parameterless constructor.
    ''' </summary>
    Public DocumentsEnclosed As clsDRDocuments
    Public FuelsOperations As clsDRFuelsOperations
    Public FuelsDeliveries As clsDRFuelsDeliveries
    Public FuelsSurveys As clsDRFuelsSurveys
    Public OilsOperations As clsDROilsOperations
    Public OilsDeliveries As clsDROilsDeliveries
    Public OilsSurveys As clsDROilsSurveys
    Public CargoDischargingOperation As clsDRCargoesOperations
    ''' <summary>
    ''' Discharging and loading use the same class. They differ only in the "D" or "L" code passed
    ''' at construction.
    ''' </summary>
    Public CargoLoadingOperation As clsDRCargoesOperations
    Public Stoppages As clsDRStoppages

    Private disposedValue As Boolean = False ' To detect redundant calls
#End Region

#Region "Properties"
    ''' <summary>
    ''' Reassigning the stamp changes only this field. The child collections were handed the earlier
    ''' string as a constructor argument, and this setter does nothing to them.
    ''' </summary>
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' As with ItemStamp, setting this later does not touch the operations objects, which received
    ''' the value when they were built.
    ''' </summary>
    Public Property OwnerNumber As String
        Get
            Return _OwnerNumber
        End Get
        Set(value As String)
            _OwnerNumber = value
        End Set
    End Property

    ''' <summary>
    ''' A plain setter, so a caller can overwrite the value that funFixCount produced.
    ''' </summary>
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property

    ''' <summary>
    ''' Changing Type after construction leaves the operations objects with the type they were
    ''' created with.
    ''' </summary>
    Public Property Type As String
        Get
            Return _Type
        End Get
        Set(value As String)
            _Type = value
        End Set
    End Property

    Public Property OwnerPrefix As String
        Get
            Return _OwnerPrefix
        End Get
        Set(value As String)
            _OwnerPrefix = value
        End Set
    End Property

    Public Property OwnerAccessLevel As String
        Get
            Return _OwnerAccessLevel
        End Get
        Set(value As String)
            _OwnerAccessLevel = value
        End Set
    End Property

    Public Property OpenerPrefix As String
        Get
            Return _OpenerPrefix
        End Get
        Set(value As String)
            _OpenerPrefix = value
        End Set
    End Property

    Public Property OpenerAccessLevel As String
        Get
            Return _OpenerAccessLevel
        End Get
        Set(value As String)
            _OpenerAccessLevel = value
        End Set
    End Property

    Public Property LocationControl As String
        Get
            Return _LocationControl
        End Get
        Set(value As String)
            _LocationControl = value
        End Set
    End Property

    ''' <summary>
    ''' An item made with the parameterless constructor reads False here until a caller sets it,
    ''' unlike one made from a header, which reads True.
    ''' </summary>
    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
        End Set
    End Property

    Public Property IsEdited As Boolean
        Get
            Return _IsEdited
        End Get
        Set(value As Boolean)
            _IsEdited = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return _IsDeleted
        End Get
        Set(value As Boolean)
            _IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently. Setting the three role flags to True does not make this True, and the
    ''' reverse does not hold either.
    ''' </summary>
    Public Property IsCompleted As Boolean
        Get
            Return _IsCompleted
        End Get
        Set(value As Boolean)
            _IsCompleted = value
        End Set
    End Property

    Public Property IsMACompleted As Boolean
        Get
            Return _IsMACompleted
        End Get
        Set(value As Boolean)
            _IsMACompleted = value
        End Set
    End Property

    Public Property IsCECompleted As Boolean
        Get
            Return _IsCECompleted
        End Get
        Set(value As Boolean)
            _IsCECompleted = value
        End Set
    End Property

    Public Property IsCOCompleted As Boolean
        Get
            Return _IsCOCompleted
        End Get
        Set(value As Boolean)
            _IsCOCompleted = value
        End Set
    End Property

    Public Property OwnerVoyageNumber As String
        Get
            Return _OwnerVoyageNumber
        End Get
        Set(value As String)
            _OwnerVoyageNumber = value
        End Set
    End Property

    Public Property ChartererVoyageNumber As String
        Get
            Return _ChartererVoyageNumber
        End Get
        Set(value As String)
            _ChartererVoyageNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Changing the connection string does not rebuild the matrices or child collections, which
    ''' were created with the earlier value.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property

    Public Property DateBegin As Date
        Get
            Return _DateBegin
        End Get
        Set(value As Date)
            _DateBegin = value
        End Set
    End Property

    Public Property DateEnd As Date
        Get
            Return _DateEnd
        End Get
        Set(value As Date)
            _DateEnd = value
        End Set
    End Property

    ''' <summary>
    ''' An Integer that defaults to 0. Nothing in this class applies it to the begin and end dates
    ''' or hours.
    ''' </summary>
    Public Property TimeZone As Integer
        Get
            Return _TimeZone
        End Get
        Set(value As Integer)
            _TimeZone = value
        End Set
    End Property

    Public Property HourBegin As String
        Get
            Return _HourBegin
        End Get
        Set(value As String)
            _HourBegin = value
        End Set
    End Property

    Public Property HourEnd As String
        Get
            Return _HourEnd
        End Get
        Set(value As String)
            _HourEnd = value
        End Set
    End Property

    ''' <summary>
    ''' The header constructor copies both voyage day numbers from the header unchanged.
    ''' </summary>
    Public Property OwnerVoyageDayNo As Integer
        Get
            Return _OwnerVoyageDayNo
        End Get
        Set(value As Integer)
            _OwnerVoyageDayNo = value
        End Set
    End Property

    Public Property ChartererVoyageDayNo As Integer
        Get
            Return _ChartererVoyageDayNo
        End Get
        Set(value As Integer)
            _ChartererVoyageDayNo = value
        End Set
    End Property

    Public Property WeatherGeneral As String
        Get
            Return _WeatherGeneral
        End Get
        Set(value As String)
            _WeatherGeneral = value
        End Set
    End Property

    Public Property WeatherWind As String
        Get
            Return _WeatherWind
        End Get
        Set(value As String)
            _WeatherWind = value
        End Set
    End Property

    Public Property WeatherWindForce As Integer
        Get
            Return _WeatherWindForce
        End Get
        Set(value As Integer)
            _WeatherWindForce = value
        End Set
    End Property

    Public Property WeatherHullDirection As String
        Get
            Return _WeatherHullDirection
        End Get
        Set(value As String)
            _WeatherHullDirection = value
        End Set
    End Property

    Public Property WeatherSeaState As Integer
        Get
            Return _WeatherSeaState
        End Get
        Set(value As Integer)
            _WeatherSeaState = value
        End Set
    End Property

    Public Property HourEOSP As String
        Get
            Return _HourEOSP
        End Get
        Set(value As String)
            _HourEOSP = value
        End Set
    End Property

    Public Property HourCOSP As String
        Get
            Return _HourCOSP
        End Get
        Set(value As String)
            _HourCOSP = value
        End Set
    End Property

    Public Property HourBerthed As String
        Get
            Return _HourBerthed
        End Get
        Set(value As String)
            _HourBerthed = value
        End Set
    End Property

    Public Property HourUnberthed As String
        Get
            Return _HourUnberthed
        End Get
        Set(value As String)
            _HourUnberthed = value
        End Set
    End Property

    Public Property HourNOR As String
        Get
            Return _HourNOR
        End Get
        Set(value As String)
            _HourNOR = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Single, whereas NextPortDistance is a String, so the two distances are not
    ''' interchangeable without conversion.
    ''' </summary>
    Public Property Distance As Single
        Get
            Return _Distance
        End Get
        Set(value As Single)
            _Distance = value
        End Set
    End Property

    Public Property PilotsNo As Integer
        Get
            Return _PilotsNo
        End Get
        Set(value As Integer)
            _PilotsNo = value
        End Set
    End Property

    Public Property TugsNo As Integer
        Get
            Return _TugsNo
        End Get
        Set(value As Integer)
            _TugsNo = value
        End Set
    End Property

    Public Property PortName As String
        Get
            Return _PortName
        End Get
        Set(value As String)
            _PortName = value
        End Set
    End Property

    Public Property PortCode As String
        Get
            Return _PortCode
        End Get
        Set(value As String)
            _PortCode = value
        End Set
    End Property

    Public Property NextPortName As String
        Get
            Return _NextPortName
        End Get
        Set(value As String)
            _NextPortName = value
        End Set
    End Property

    Public Property NextPortETA As Date
        Get
            Return _NextPortETA
        End Get
        Set(value As Date)
            _NextPortETA = value
        End Set
    End Property

    ''' <summary>
    ''' Being a String, this can hold text that does not parse as a number. It starts as "0".
    ''' </summary>
    Public Property NextPortDistance As String
        Get
            Return _NextPortDistance
        End Get
        Set(value As String)
            _NextPortDistance = value
        End Set
    End Property

    Public Property AnchorOperation As String
        Get
            Return _AnchorOperation
        End Get
        Set(value As String)
            _AnchorOperation = value
        End Set
    End Property

    Public Property HourAnchor As String
        Get
            Return _HourAnchor
        End Get
        Set(value As String)
            _HourAnchor = value
        End Set
    End Property

    Public Property CommentsMA As String
        Get
            Return _CommentsMA
        End Get
        Set(value As String)
            _CommentsMA = value
        End Set
    End Property

    Public Property CommentsCE As String
        Get
            Return _CommentsCE
        End Get
        Set(value As String)
            _CommentsCE = value
        End Set
    End Property

    Public Property CommentsCO As String
        Get
            Return _CommentsCO
        End Get
        Set(value As String)
            _CommentsCO = value
        End Set
    End Property

    Public Property DateDiscBegin As Date
        Get
            Return _DateDiscBegin
        End Get
        Set(value As Date)
            _DateDiscBegin = value
        End Set
    End Property

    Public Property DateDiscEnd As Date
        Get
            Return _DateDiscEnd
        End Get
        Set(value As Date)
            _DateDiscEnd = value
        End Set
    End Property

    Public Property DateLoadBegin As Date
        Get
            Return _DateLoadBegin
        End Get
        Set(value As Date)
            _DateLoadBegin = value
        End Set
    End Property

    Public Property DateLoadEnd As Date
        Get
            Return _DateLoadEnd
        End Get
        Set(value As Date)
            _DateLoadEnd = value
        End Set
    End Property

    Public Property HourDiscBegin As String
        Get
            Return _HourDiscBegin
        End Get
        Set(value As String)
            _HourDiscBegin = value
        End Set
    End Property

    Public Property HourDiscEnd As String
        Get
            Return _HourDiscEnd
        End Get
        Set(value As String)
            _HourDiscEnd = value
        End Set
    End Property

    Public Property HourLoadBegin As String
        Get
            Return _HourLoadBegin
        End Get
        Set(value As String)
            _HourLoadBegin = value
        End Set
    End Property

    Public Property HourLoadEnd As String
        Get
            Return _HourLoadEnd
        End Get
        Set(value As String)
            _HourLoadEnd = value
        End Set
    End Property

    Public Property GarbageDischarged As Single
        Get
            Return _GarbageDischarged
        End Get
        Set(value As Single)
            _GarbageDischarged = value
        End Set
    End Property

    Public Property FWSupplied As Single
        Get
            Return _FWSupplied
        End Get
        Set(value As Single)
            _FWSupplied = value
        End Set
    End Property

    Public Property FWOnBoard As Single
        Get
            Return _FWOnBoard
        End Get
        Set(value As Single)
            _FWOnBoard = value
        End Set
    End Property

    Public Property TotalCargoOnBoard As Single
        Get
            Return _TotalCargoOnBoard
        End Get
        Set(value As Single)
            _TotalCargoOnBoard = value
        End Set
    End Property

    Public Property DWTCarried As Single
        Get
            Return _DWTCarried
        End Get
        Set(value As Single)
            _DWTCarried = value
        End Set
    End Property

    ''' <summary>
    ''' A new item reads 1.0 here, so code treating 0 as "not entered" will not see this field as
    ''' empty.
    ''' </summary>
    Public Property WaterDensity As Single
        Get
            Return _WaterDensity
        End Get
        Set(value As Single)
            _WaterDensity = value
        End Set
    End Property

    Public Property FreeDWT As Single
        Get
            Return _FreeDWT
        End Get
        Set(value As Single)
            _FreeDWT = value
        End Set
    End Property

    Public Property FreeVolume As Single
        Get
            Return _FreeVolume
        End Get
        Set(value As Single)
            _FreeVolume = value
        End Set
    End Property

    Public Property DraftAFT As Single
        Get
            Return _DraftAFT
        End Get
        Set(value As Single)
            _DraftAFT = value
        End Set
    End Property

    Public Property DraftFWD As Single
        Get
            Return _DraftFWD
        End Get
        Set(value As Single)
            _DraftFWD = value
        End Set
    End Property

    Public Property ExtraDataMA1 As String
        Get
            Return _ExtraDataMA1
        End Get
        Set(value As String)
            _ExtraDataMA1 = value
        End Set
    End Property
    Public Property ExtraDataMA2 As String
        Get
            Return _ExtraDataMA2
        End Get
        Set(value As String)
            _ExtraDataMA2 = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric, unlike its MA and CO counterparts, and defaulting to 0.
    ''' </summary>
    Public Property ExtraDataCE1 As Single
        Get
            Return _ExtraDataCE1
        End Get
        Set(value As Single)
            _ExtraDataCE1 = value
        End Set
    End Property
    Public Property ExtraDataCE2 As Single
        Get
            Return _ExtraDataCE2
        End Get
        Set(value As Single)
            _ExtraDataCE2 = value
        End Set
    End Property

    Public Property ExtraDataCO1 As String
        Get
            Return _ExtraDataCO1
        End Get
        Set(value As String)
            _ExtraDataCO1 = value
        End Set
    End Property
    Public Property ExtraDataCO2 As String
        Get
            Return _ExtraDataCO2
        End Get
        Set(value As String)
            _ExtraDataCO2 = value
        End Set
    End Property


    ''' <summary>
    ''' Defaults to 0.0 and is not computed from the weather fields in this class.
    ''' </summary>
    Public Property WeatherFactor As Single
        Get
            Return _WeatherFactor
        End Get
        Set(value As Single)
            _WeatherFactor = value
        End Set
    End Property

    Public Property TimeType As String
        Get
            Return _TimeType
        End Get
        Set(value As String)
            _TimeType = value
        End Set
    End Property
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Empty Constructor.
    ''' </summary>
    ''' <remarks>Do not remove. This is the serialization required constructor.</remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' DRItem constructor.
    ''' </summary>
    ''' <param name="DRHeader">DRHeader object</param>
    ''' <param name="nType">Type of Item("S"-> Steaming, "P" -> Port) </param>
    Public Sub New(DRHeader As clsDRHeader, nType As String)
        ' Generate a unique GUID to recognize current object's instance.
        Me._ItemStamp = Guid.NewGuid.ToString

        ' The connection string is copied first because every matrix and child collection created
        ' at the end of this constructor is built from it.
        Me._ConnectionString = DRHeader.ConnectionString

        ' The owner number is assigned before funFixCount runs, so both it and the connection
        ' string are already set on this instance when that call is made.
        Me._OwnerNumber = DRHeader.Number
        Me._Count = Me.funFixCount()

        ' Type is stored before any operations object is created, because the fuel, oil and cargo
        ' operations receive it.
        Me._Type = nType

        Me._OwnerPrefix = "MA"
        Me._OwnerAccessLevel = "5"
        ' Only the opener prefix and access level come from the header. The owner pair above is
        ' fixed.
        Me._OpenerPrefix = DRHeader.OpenerPrefix
        Me._OpenerAccessLevel = DRHeader.OpenerAccessLevel
        Me._LocationControl = "M"

        ' A fresh item is marked new and unedited, with no completion flags set.
        Me._IsNew = True
        Me._IsEdited = False
        Me._IsCompleted = False
        Me._IsMACompleted = False
        Me._IsCECompleted = False
        Me._IsCOCompleted = False
        Me._IsDeleted = False

        ' Begin and end dates come from the header, while the hours start empty. Callers fill in
        ' hours separately from the dates.
        Me._DateBegin = DRHeader.DateDRBegin
        Me._DateEnd = DRHeader.DateDREnd
        Me._TimeZone = 0
        Me._HourBegin = ""
        Me._HourEnd = ""
        ' Both day numbers are copied as they are, with no adjustment for this item.
        Me._OwnerVoyageDayNo = DRHeader.OwnerVoyageDayNo
        Me._ChartererVoyageDayNo = DRHeader.ChartererVoyageDayNo

        ' "-" marks weather text not yet entered, and 0 marks the force and sea state.
        Me._WeatherGeneral = "-"
        Me._WeatherWind = "-"
        Me._WeatherWindForce = 0
        Me._WeatherHullDirection = "-"
        Me._WeatherSeaState = 0

        Me._HourEOSP = ""
        Me._HourCOSP = ""
        Me._HourBerthed = ""
        Me._HourUnberthed = ""
        Me._HourNOR = ""
        Me._Distance = 0.0
        Me._PilotsNo = 0
        Me._TugsNo = 0
        ' Names default to "-none-", while the port code defaults to an empty string.
        Me._PortName = "-none-"
        Me._PortCode = ""
        Me._NextPortName = "-none-"
        ' The next-port ETA starts at the header's end date, the same value the four cargo dates
        ' below receive.
        Me._NextPortETA = DRHeader.DateDREnd
        ' Set as the string "0", not a number, matching the String type of the field.
        Me._NextPortDistance = "0"
        Me._AnchorOperation = "-none-"
        Me._HourAnchor = ""

        Me._CommentsMA = ""
        Me._CommentsCE = ""
        Me._CommentsCO = ""

        ' Using the header end date for all four cargo dates means begin and end start equal. A
        ' span computed from them before editing comes out as zero.
        Me._DateDiscBegin = DRHeader.DateDREnd
        Me._DateDiscEnd = DRHeader.DateDREnd
        Me._DateLoadBegin = DRHeader.DateDREnd
        Me._DateLoadEnd = DRHeader.DateDREnd
        Me._HourDiscBegin = ""
        Me._HourDiscEnd = ""
        Me._HourLoadBegin = ""
        Me._HourLoadEnd = ""

        Me._GarbageDischarged = 0.0
        Me._FWSupplied = 0.0
        Me._FWOnBoard = 0.0
        Me._TotalCargoOnBoard = 0.0
        Me._DWTCarried = 0.0
        Me._FreeDWT = 0.0
        ' Density starts at 1.0 while every other quantity in this block starts at 0.0.
        Me._WaterDensity = 1.0
        Me._FreeVolume = 0.0
        Me._DraftAFT = 0.0
        Me._DraftFWD = 0.0

        Me._ExtraDataMA1 = ""
        Me._ExtraDataMA2 = ""

        ' Set to the integer literal 0, which widens to Single 0.0 for these fields.
        Me._ExtraDataCE1 = 0
        Me._ExtraDataCE2 = 0

        Me._ExtraDataCO1 = ""
        Me._ExtraDataCO2 = ""

        Me._WeatherFactor = 0.0

        ' Every item built from a header starts with TimeType "LT".
        Me._TimeType = "LT"

        ' The matrices are created before the operations objects because FuelsOperations takes
        ' EnginesMatrix as an argument. Moving these lines below would pass Nothing to it.
        EnginesMatrix = New clsEngineDevices(_ConnectionString)
        FuelsMatrix = New clsFuels(_ConnectionString)
        OilsMatrix = New clsOils(_ConnectionString)
        CargoesMatrix = New clsCargoes(_ConnectionString)

        ' Initiate operations objects.
        DocumentsEnclosed = New clsDRDocuments(_ItemStamp, _ConnectionString)
        ' Fuel operations get the engines matrix together with the stamp, owner number and type,
        ' so they depend on every field set above.
        FuelsOperations = New clsDRFuelsOperations(EnginesMatrix, _ItemStamp, _OwnerNumber, _Type, _ConnectionString)
        ' Deliveries, surveys and stoppages are built with False as their last argument. Documents
        ' and the fuel, oil and cargo operations objects are built without that flag.
        FuelsDeliveries = New clsDRFuelsDeliveries(_ItemStamp, _ConnectionString, False)
        FuelsSurveys = New clsDRFuelsSurveys(_ItemStamp, _ConnectionString, False)
        OilsOperations = New clsDROilsOperations(_ItemStamp, _OwnerNumber, _Type, _ConnectionString)
        OilsDeliveries = New clsDROilsDeliveries(_ItemStamp, _ConnectionString, False)
        ' This reads the ConnectionString property instead of the field. The getter returns the
        ' same field, so the value matches the other children's.
        OilsSurveys = New clsDROilsSurveys(_ItemStamp, ConnectionString, False)
        ' For a port item of type "P", this is built with "D" and "P" and the loading object below
        ' with "L" and "P". Both share the same stamp and owner number.
        CargoDischargingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "D", _Type, _ConnectionString)
        CargoLoadingOperation = New clsDRCargoesOperations(_ItemStamp, _OwnerNumber, "L", _Type, _ConnectionString)
        ' Stoppages is the last child built, so it is ready only once the whole constructor has
        ' finished.
        Stoppages = New clsDRStoppages(_ItemStamp, _ConnectionString, False)
    End Sub
#End Region

End Class
