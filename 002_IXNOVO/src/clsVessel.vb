' Holds one vessel's settings row from the Vessels table of a central vessels database. The
' connection string for that database, the FTP server name and the system version come from the
' current user's registry when the object is built. The constructors and the three Load methods
' fill the private fields column by column, substitute fixed defaults for null or unreadable
' columns, and unpack the stored path list into VesselPaths. They then rebuild the fuel, engine
' device, oil, cargo and status objects over the connection string found in that row. UpdateNew,
' UpdateEdit and UpdateDelete write the fields back and report row counts or negative codes, while
' the date helpers and GetAddressCard derive values that are not stored in the row. Order matters
' throughout: RegistryLoad runs before any query, the row's ConnectionString is read before
' GetAddressCard and the collections, and ValidityEditDate is set before MinEditDate.
Imports System.Data.SqlClient
Imports Microsoft.Win32

Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Imports DevExpress.XtraEditors

''' <summary>
''' Besides the vessel's own columns, an instance owns the vessel-specific collections in its public
''' fields, which are replaced whenever a row is read. A persisted field appears in many places: the
''' INSERT and UPDATE parameter lists, all four readers (the second constructor and the three Load
''' methods), and the default blocks of the first constructor and the reset branches. A new column
''' therefore has to be added to each of them before it round-trips. Database errors inside these
''' methods are caught and shown in an XtraMessageBox, so the caller receives no exception.
''' </summary>
Public Class clsVessel
    Implements IDisposable

#Region " Properties "

    ''' <summary>
    ''' _ItemStamp is the row key. The first constructor and every reset branch give it a new GUID
    ''' string, and LoadByName and LoadByIMONumber copy it from the row they find. UpdateEdit and
    ''' UpdateDelete locate the row by it, while UpdateNew inserts it as given without checking it.
    ''' </summary>
    Private _ItemStamp As String
    Property ItemStamp() As String
        Get
            Return _ItemStamp
        End Get
        Set(ByVal value As String)
            _ItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Read from and written to the VesselNo column as text; a null column reads as an empty
    ''' string.
    ''' </summary>
    Private _VesselNo As String
    Property VesselNo() As String
        Get
            Return _VesselNo
        End Get
        Set(ByVal value As String)
            _VesselNo = value
        End Set
    End Property

    ''' <summary>
    ''' _VesselName is the search key of LoadByName, which sets it to the requested name first and
    ''' overwrites it with the stored text when a row is found.
    ''' </summary>
    Private _VesselName As String
    Property VesselName() As String
        Get
            Return _VesselName
        End Get
        Set(ByVal value As String)
            _VesselName = value
        End Set
    End Property

    ''' <summary>
    ''' _VesselPrefix is handed to clsStatusVessel whenever VesselStatus is rebuilt. UpdateNew and
    ''' UpdateEdit copy it into VesselStatus.DBOwner before calling its UpdateEdit.
    ''' </summary>
    Private _VesselPrefix As String
    Property VesselPrefix() As String
        Get
            Return _VesselPrefix
        End Get
        Set(ByVal value As String)
            _VesselPrefix = value
        End Set
    End Property

    ''' <summary>
    ''' _VesselIMONo drives both the query of LoadByIMONumber and the existence test of UpdateNew,
    ''' which refuses with -1 when any row already holds this number.
    ''' </summary>
    Private _VesselIMONo As String
    Property VesselIMONo() As String
        Get
            Return _VesselIMONo
        End Get
        Set(ByVal value As String)
            _VesselIMONo = value
        End Set
    End Property

    Private _VesselFlag As String
    Property VesselFlag() As String
        Get
            Return _VesselFlag
        End Get
        Set(ByVal value As String)
            _VesselFlag = value
        End Set
    End Property

    ''' <summary>
    ''' Read outside the optional column groups, so unlike VesselOwnerAddress further down it is not
    ''' reset when an MRV column fails to load.
    ''' </summary>
    Private _VesselOwner As String
    Property VesselOwner() As String
        Get
            Return _VesselOwner
        End Get
        Set(ByVal value As String)
            _VesselOwner = value
        End Set
    End Property

    Private _VATExemptionNo As String
    Property VATExemptionNo() As String
        Get
            Return _VATExemptionNo
        End Get
        Set(ByVal value As String)
            _VATExemptionNo = value
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly from outside. It becomes True only at the end of a successful row read, and the
    ''' first constructor and the reset branches set it False. A load whose query finds no row
    ''' leaves it at its previous value.
    ''' </summary>
    Private _ValidVessel As Boolean
    ReadOnly Property ValidVessel() As Boolean
        Get
            Return _ValidVessel
        End Get
    End Property

    ''' <summary>
    ''' RegistryLoad fills this from the registry, and callers can overwrite it through the setter.
    ''' The readers, the three Update methods and GetVesselMailAddress compare it with an empty
    ''' string before opening a connection.
    ''' </summary>
    Private _VesselsConnectionString As String
    Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Comes from the ConnectionString column of the vessel's row and points at the vessel's own
    ''' database. It is passed to the collection objects, to GetAddressCard and to
    ''' FindValidityEditDate, none of which use VesselsConnectionString.
    ''' </summary>
    Private _DatabaseConnectionString As String
    Property DatabaseConnectionString() As String
        Get
            Return _DatabaseConnectionString
        End Get
        Set(ByVal value As String)
            _DatabaseConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by RegistryLoad from the SystemVersion value; none of the readers change it.
    ''' </summary>
    Private _DBSystem As String
    Property DBSystem() As String
        Get
            Return _DBSystem
        End Get
        Set(ByVal value As String)
            _DBSystem = value
        End Set
    End Property

    ''' <summary>
    ''' After a read whose VesselPaths column is non-empty, this holds the registry server name, a
    ''' slash and the path of the first path entry; server S with first path P1 gives S/P1.
    ''' Otherwise it keeps its previous value, which starts as the bare server name.
    ''' </summary>
    Private _FTPServer As String
    ' The bare server name as RegistryLoad read it, to which each load appends the first path.
    Private _FTPServerName As String
    Property FTPServer() As String
        Get
            Return _FTPServer
        End Get
        Set(ByVal value As String)
            _FTPServer = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and reloaded as plain text from the VesselDatabase column; nothing in this class
    ''' derives from it.
    ''' </summary>
    Private _VesselDatabase As String
    Property VesselDatabase() As String
        Get
            Return _VesselDatabase
        End Get
        Set(ByVal value As String)
            _VesselDatabase = value
        End Set
    End Property

    ''' <summary>
    ''' This vessel's own mail address column. GetVesselMailAddress reads the same column for any
    ''' vessel name without changing this field.
    ''' </summary>
    Private _VesselMailAddress As String
    Property VesselMailAddress() As String
        Get
            Return _VesselMailAddress
        End Get
        Set(ByVal value As String)
            _VesselMailAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The Voyager mail address, login, POP3 and SMTP server fields are read and written as text in
    ''' the same row; only the password is transformed on the way.
    ''' </summary>
    Private _VoyagerMailAddress As String
    Property VoyagerMailAddress() As String
        Get
            Return _VoyagerMailAddress
        End Get
        Set(ByVal value As String)
            _VoyagerMailAddress = value
        End Set
    End Property

    Private _VoyagerMailLogin As String
    Property VoyagerMailLogin() As String
        Get
            Return _VoyagerMailLogin
        End Get
        Set(ByVal value As String)
            _VoyagerMailLogin = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the value produced by funUnCode from the VoyagerMailPassword column. UpdateNew and
    ''' UpdateEdit write it back through funCode, so the column and the field differ whenever those
    ''' functions change the text.
    ''' </summary>
    Private _VoyagerMailPassword As String
    Property VoyagerMailPassword() As String
        Get
            Return _VoyagerMailPassword
        End Get
        Set(ByVal value As String)
            _VoyagerMailPassword = value
        End Set
    End Property

    Private _VoyagerPOP3Server As String
    Property VoyagerPOP3Server() As String
        Get
            Return _VoyagerPOP3Server
        End Get
        Set(ByVal value As String)
            _VoyagerPOP3Server = value
        End Set
    End Property

    Private _VoyagerSMTPServer As String
    Property VoyagerSMTPServer() As String
        Get
            Return _VoyagerSMTPServer
        End Get
        Set(ByVal value As String)
            _VoyagerSMTPServer = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True in the first constructor and in the readers, both for a null column and for
    ''' one that cannot be read or converted.
    ''' </summary>
    Private _IsSynchronized As Boolean
    Property IsSynchronized() As Boolean
        Get
            Return _IsSynchronized
        End Get
        Set
            _IsSynchronized = Value
        End Set
    End Property

    ''' <summary>
    ''' A null column falls back to "FTP", the same text the first constructor and the reset
    ''' branches set.
    ''' </summary>
    Private _SynchronizationType As String
    Property SynchronizationType() As String
        Get
            Return _SynchronizationType
        End Get
        Set
            _SynchronizationType = Value
        End Set
    End Property

    ' Economizer
    Private _IsEconomizer As Boolean
    ''' <summary>
    ''' The ten economizer settings are read inside one shared Try in each reader, so a single
    ''' missing or unconvertible economizer column puts all ten back to the first constructor's
    ''' defaults.
    ''' </summary>
    Property IsEconomizer() As Boolean
        Get
            Return _IsEconomizer
        End Get
        Set
            _IsEconomizer = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to the text "CSV data file" when the column is null or the group fails.
    ''' </summary>
    Private _EconomizerDataSource As String
    Property EconomizerDataSource() As String
        Get
            Return _EconomizerDataSource
        End Get
        Set
            _EconomizerDataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Double read from the row; 0 for a null column or a failed group.
    ''' </summary>
    Private _EconomizerSeparatorSludges As Double
    Property EconomizerSeparatorSludges() As Double
        Get
            Return _EconomizerSeparatorSludges
        End Get
        Set
            _EconomizerSeparatorSludges = Value
        End Set
    End Property

    ''' <summary>
    ''' The three rounding settings are Integers read from the row, defaulting to 1, 1 and 2 for
    ''' fuel, power and time respectively.
    ''' </summary>
    Private _EconomizerFuelConsumptionRound As Integer
    Property EconomizerFuelConsumptionRound() As Integer
        Get
            Return _EconomizerFuelConsumptionRound
        End Get
        Set
            _EconomizerFuelConsumptionRound = Value
        End Set
    End Property

    Private _EconomizerPowerConsumptionRound As Integer
    Property EconomizerPowerConsumptionRound() As Integer
        Get
            Return _EconomizerPowerConsumptionRound
        End Get
        Set
            _EconomizerPowerConsumptionRound = Value
        End Set
    End Property

    Private _EconomizerTimeDecimalRound As Integer
    Property EconomizerTimeDecimalRound() As Integer
        Get
            Return _EconomizerTimeDecimalRound
        End Get
        Set
            _EconomizerTimeDecimalRound = Value
        End Set
    End Property

    ''' <summary>
    ''' The four fuel defaults are plain strings, empty unless the row supplies them.
    ''' </summary>
    Private _EconomizerMEFuelDefault As String
    Property EconomizerMEFuelDefault() As String
        Get
            Return _EconomizerMEFuelDefault
        End Get
        Set
            _EconomizerMEFuelDefault = Value
        End Set
    End Property

    Private _EconomizerAEFuelDefault As String
    Property EconomizerAEFuelDefault() As String
        Get
            Return _EconomizerAEFuelDefault
        End Get
        Set
            _EconomizerAEFuelDefault = Value
        End Set
    End Property

    Private _EconomizerBoilerFuelDefault As String
    Property EconomizerBoilerFuelDefault() As String
        Get
            Return _EconomizerBoilerFuelDefault
        End Get
        Set
            _EconomizerBoilerFuelDefault = Value
        End Set
    End Property

    Private _EconomizerIncineratorFuelDefault As String
    Property EconomizerIncineratorFuelDefault() As String
        Get
            Return _EconomizerIncineratorFuelDefault
        End Get
        Set
            _EconomizerIncineratorFuelDefault = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to Today by the first constructor and the reset branches, and by the readers to the
    ''' latest DateDREnd of the vessel's own database through FindValidityEditDate. It is the
    ''' starting point of FindMinEditDate.
    ''' </summary>
    Private _ValidityEditDate As Date
    Property ValidityEditDate() As Date
        Get
            Return _ValidityEditDate
        End Get
        Set(ByVal value As Date)
            _ValidityEditDate = value
        End Set
    End Property

    ''' <summary>
    ''' Derived by FindMinEditDate from ValidityEditDate and the registry setting, never read from
    ''' the Vessels row.
    ''' </summary>
    Private _MinEditDate As Date
    Property MinEditDate() As Date
        Get
            Return _MinEditDate
        End Get
        Set(ByVal value As Date)
            _MinEditDate = value
        End Set
    End Property

    ''' <summary>
    ''' PortOfRegistry opens the first optional column group in the readers; a failure anywhere in
    ''' that group resets it to an empty string.
    ''' </summary>
    Private _PortOfRegistry As String
    Property PortOfRegistry() As String
        Get
            Return _PortOfRegistry
        End Get
        Set(ByVal value As String)
            _PortOfRegistry = value
        End Set
    End Property

    Private _IceClass As String
    Property IceClass() As String
        Get
            Return _IceClass
        End Get
        Set(ByVal value As String)
            _IceClass = value
        End Set
    End Property

    ''' <summary>
    ''' The field maps to the column VesselBlockCoefficient. Null and unreadable values both give
    ''' 0.8095, the first constructor's value.
    ''' </summary>
    Private _BlockCoefficient As Double
    Property BlockCoefficient() As Double
        Get
            Return _BlockCoefficient
        End Get
        Set
            _BlockCoefficient = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, so the row's value is stored without numeric conversion.
    ''' </summary>
    Private _GrossTonnage As String
    Property GrossTonnage() As String
        Get
            Return _GrossTonnage
        End Get
        Set(ByVal Value As String)
            _GrossTonnage = Value
        End Set
    End Property

    ''' <summary>
    ''' Double with a Try of its own in each reader; null and failure both give 0.
    ''' </summary>
    Private _MRVVesselEmptyWeight As Double
    Public Property MRVVesselEmptyWeight() As Double
        Get
            Return _MRVVesselEmptyWeight
        End Get
        Set(ByVal value As Double)
            _MRVVesselEmptyWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Integer with two fallbacks in the readers: a null column gives 0, while a missing or
    ''' unconvertible one gives 17356, the first constructor's value.
    ''' </summary>
    Private _MRVDWT As Integer
    Public Property MRVDWT() As Integer
        Get
            Return _MRVDWT
        End Get
        Set(ByVal value As Integer)
            _MRVDWT = value
        End Set
    End Property

    ''' <summary>
    ''' Same split as MRVDWT: null gives 0, failure gives 12.
    ''' </summary>
    Private _MRVPassengers As Integer
    Public Property MRVPassengers() As Integer
        Get
            Return _MRVPassengers
        End Get
        Set(ByVal value As Integer)
            _MRVPassengers = value
        End Set
    End Property

    ''' <summary>
    ''' Integer that falls back to 16 on null or failure, matching the first constructor.
    ''' </summary>
    Private _VesselMaxSpeed As Integer
    Public Property VesselMaxSpeed() As Integer
        Get
            Return _VesselMaxSpeed
        End Get
        Set(ByVal value As Integer)
            _VesselMaxSpeed = value
        End Set
    End Property

    ''' <summary>
    ''' Text column EEDIEVI, part of the first optional group.
    ''' </summary>
    Private _EEDIEVI As String
    Property EEDIEVI() As String
        Get
            Return _EEDIEVI
        End Get
        Set(ByVal Value As String)
            _EEDIEVI = Value
        End Set
    End Property

    ''' <summary>
    ''' Part of the first optional group, so its value is lost to an empty string if a later column
    ''' of that group fails.
    ''' </summary>
    Private _VesselOwnerAddress As String
    Property VesselOwnerAddress() As String
        Get
            Return _VesselOwnerAddress
        End Get
        Set(ByVal value As String)
            _VesselOwnerAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The company name and address are read in the same optional group as the owner address.
    ''' </summary>
    Private _VesselCompany As String
    Property VesselCompany() As String
        Get
            Return _VesselCompany
        End Get
        Set(ByVal value As String)
            _VesselCompany = value
        End Set
    End Property

    Private _VesselCompanyAddress As String
    Property VesselCompanyAddress() As String
        Get
            Return _VesselCompanyAddress
        End Get
        Set(ByVal value As String)
            _VesselCompanyAddress = value
        End Set
    End Property

    ''' <summary>
    ''' Key of the address record that GetAddressCard looks up; an empty stamp gives an empty card.
    ''' </summary>
    Private _MRVContactItemStamp As String
    Public Property MRVContactItemStamp() As String
        Get
            Return _MRVContactItemStamp
        End Get
        Set(ByVal value As String)
            _MRVContactItemStamp = value
        End Set
    End Property

    ''' <summary>
    ''' Derived by GetAddressCard right after MRVContactItemStamp is read. It is not a Vessels
    ''' column: neither UpdateNew nor UpdateEdit writes it.
    ''' </summary>
    Private _MRVContactCard As String
    Public Property MRVContactCard() As String
        Get
            Return _MRVContactCard
        End Get
        Set(ByVal value As String)
            _MRVContactCard = value
        End Set
    End Property


    ''' <summary>
    ''' "Mass method" is the text used by the first constructor, for a null column and after a
    ''' failed group.
    ''' </summary>
    Private _MRVAllocationMethod As String
    Public Property MRVAllocationMethod() As String
        Get
            Return _MRVAllocationMethod
        End Get
        Set(ByVal value As String)
            _MRVAllocationMethod = value
        End Set
    End Property

    ''' <summary>
    ''' The eight MRV weights share one pattern: a Double whose null or failure value is the first
    ''' constructor's figure, here 0.1.
    ''' </summary>
    Private _MRVPassengerWeight As Double
    Public Property MRVPassengerWeight() As Double
        Get
            Return _MRVPassengerWeight
        End Get
        Set(ByVal value As Double)
            _MRVPassengerWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Car weight falls back to 1.5, bus weight to 15.
    ''' </summary>
    Private _MRVCarWeight As Double
    Public Property MRVCarWeight() As Double
        Get
            Return _MRVCarWeight
        End Get
        Set(ByVal value As Double)
            _MRVCarWeight = value
        End Set
    End Property

    Private _MRVBusWeight As Double
    Public Property MRVBusWeight() As Double
        Get
            Return _MRVBusWeight
        End Get
        Set(ByVal value As Double)
            _MRVBusWeight = value
        End Set
    End Property

    ''' <summary>
    ''' The three caravan weights fall back to 1, 2 and 2.5.
    ''' </summary>
    Private _MRVCaravanSWeight As Double
    Public Property MRVCaravanSWeight() As Double
        Get
            Return _MRVCaravanSWeight
        End Get
        Set(ByVal value As Double)
            _MRVCaravanSWeight = value
        End Set
    End Property

    Private _MRVCaravanMWeight As Double
    Public Property MRVCaravanMWeight() As Double
        Get
            Return _MRVCaravanMWeight
        End Get
        Set(ByVal value As Double)
            _MRVCaravanMWeight = value
        End Set
    End Property

    Private _MRVCaravanLWeight As Double
    Public Property MRVCaravanLWeight() As Double
        Get
            Return _MRVCaravanLWeight
        End Get
        Set(ByVal value As Double)
            _MRVCaravanLWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Mobile home weight falls back to 3.5, motorcycle weight to 0.2.
    ''' </summary>
    Private _MRVMobileHomeWeight As Double
    Public Property MRVMobileHomeWeight() As Double
        Get
            Return _MRVMobileHomeWeight
        End Get
        Set(ByVal value As Double)
            _MRVMobileHomeWeight = value
        End Set
    End Property

    Private _MRVMotorcycleWeight As Double
    Public Property MRVMotorcycleWeight() As Double
        Get
            Return _MRVMotorcycleWeight
        End Get
        Set(ByVal value As Double)
            _MRVMotorcycleWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Supplied by the caller of either constructor. The loaders clear and refill its
    ''' VesselPathCollection when the row holds a path string, and the reset branches refill it with
    ''' the eight default entries.
    ''' </summary>
    Public VesselPaths As clsVesselPathCollection
    ''' <summary>
    ''' Replaced by a new clsFuels over the current vessel connection string after every completed
    ''' read; the reset branches instead clear its FuelsCollection in place.
    ''' </summary>
    Public VesselFuels As clsFuels
    ''' <summary>
    ''' Unlike fuels, oils and cargoes, the engine devices object is replaced with a new instance in
    ''' the reset branches as well.
    ''' </summary>
    Public VesselEngineDevices As clsEngineDevices
    ''' <summary>
    ''' Oils follow the same pattern as fuels: a new object after a read, an in-place clear on
    ''' reset.
    ''' </summary>
    Public VesselOils As clsOils
    ''' <summary>
    ''' Cargoes follow the same pattern as fuels and oils.
    ''' </summary>
    Public VesselCargoes As clsCargoes
    ''' <summary>
    ''' Built from the vessel prefix and connection string. UpdateNew and UpdateEdit rely on it
    ''' existing, because they set its DBOwner and call its UpdateEdit after writing the row.
    ''' </summary>
    Public VesselStatus As clsStatusVessel
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Builds a blank vessel that has no row yet: registry values are loaded, every field gets its
    ''' default, and the collections are created over an empty connection string. The eight path
    ''' defaults are added to the caller's collection as it stands, without clearing it first, so a
    ''' collection that already holds entries ends up with more than eight.
    ''' </summary>
    Public Sub New(ByVal VesselPathsCollection As clsVesselPathCollection)
        ' RegistryLoad comes first so that VesselsConnectionString, FTPServer and DBSystem are in
        ' place for later Load and Update calls. An exception from it leaves the constructor.
        RegistryLoad()
        ' A fresh GUID string, so UpdateEdit and UpdateDelete find no row for this object (codes
        ' -2 and -3) until UpdateNew has inserted it.
        _ItemStamp = Guid.NewGuid.ToString
        _VesselNo = ""
        _VesselName = ""
        _VesselPrefix = ""
        _VesselIMONo = ""
        _VesselFlag = ""
        _VesselOwner = ""
        _VATExemptionNo = ""
        ' Stays False until a reader actually reads a row.
        _ValidVessel = False
        _DatabaseConnectionString = ""
        _VesselDatabase = ""
        _VesselMailAddress = ""
        _VoyagerMailAddress = ""
        _VoyagerMailLogin = ""
        _VoyagerMailPassword = ""
        _VoyagerPOP3Server = ""
        _VoyagerSMTPServer = ""
        ' The synchronization defaults, enabled with type FTP, match what the readers use when
        ' these columns are null.
        _IsSynchronized = True
        _SynchronizationType = "FTP"
        ' The economizer defaults here are the same values the readers use for null columns and
        ' restore when their economizer group fails.
        _IsEconomizer = False
        _EconomizerDataSource = "CSV data file"
        _EconomizerSeparatorSludges = 0
        _EconomizerFuelConsumptionRound = 1
        _EconomizerPowerConsumptionRound = 1
        _EconomizerTimeDecimalRound = 2
        _EconomizerMEFuelDefault = ""
        _EconomizerAEFuelDefault = ""
        _EconomizerBoilerFuelDefault = ""
        _EconomizerIncineratorFuelDefault = ""
        ' Today is assigned first, because FindMinEditDate reads ValidityEditDate through the
        ' property and counts back from it. Swapped, the arithmetic would start from the default
        ' Date value, and for the three recognised settings AddMonths would throw, since no
        ' earlier date exists.
        _ValidityEditDate = Today()
        _MinEditDate = FindMinEditDate()
        _PortOfRegistry = ""
        _IceClass = ""
        ' Like the DWT, passenger count and speed below, 0.8095 is also the readers' value when
        ' the column cannot be read.
        _BlockCoefficient = 0.8095
        _GrossTonnage = ""
        ' Empty weight is 0 here and in the readers, whether the column is null or unreadable.
        _MRVVesselEmptyWeight = 0
        ' 17356 and 12 are also the readers' fallbacks when these columns are missing or
        ' unconvertible, but a null column there yields 0 instead.
        _MRVDWT = 17356
        _MRVPassengers = 12
        _VesselMaxSpeed = 16
        _EEDIEVI = ""
        _VesselOwnerAddress = ""
        _VesselCompany = ""
        _VesselCompanyAddress = ""
        _MRVContactItemStamp = ""
        _MRVContactCard = ""
        ' The allocation method and the eight MRV weights below are the values the readers
        ' substitute for null columns and restore in their group's Catch.
        _MRVAllocationMethod = "Mass method"
        _MRVPassengerWeight = 0.1
        _MRVCarWeight = 1.5
        _MRVBusWeight = 15
        _MRVCaravanSWeight = 1
        _MRVCaravanMWeight = 2
        _MRVCaravanLWeight = 2.5
        _MRVMobileHomeWeight = 3.5
        _MRVMotorcycleWeight = 0.2

        ' VesselPaths is taken from the caller; the eight default entries are added to it below,
        ' while the other collections are created here.
        VesselPaths = VesselPathsCollection
        ' _DatabaseConnectionString is still empty here, so the fuel, engine device, oil and cargo
        ' objects all receive an empty string. A later load that finds a row rebuilds them with
        ' the row's string.
        VesselFuels = New clsFuels(_DatabaseConnectionString)
        VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
        VesselOils = New clsOils(_DatabaseConnectionString)
        VesselCargoes = New clsCargoes(_DatabaseConnectionString)
        ' VesselStatus gets the empty prefix as well; UpdateNew and UpdateEdit set its DBOwner to
        ' the current prefix before they call its UpdateEdit.
        VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)

        ' Eight entries with empty paths in a fixed order. Entry 0, NetworkRoot, is the one the
        ' readers append to the FTP server name. Reports and Economizer sit seventh and eighth,
        ' the positions LoadPathsCollection tops up on shorter path strings.
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
        VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
    End Sub

    ''' <summary>
    ''' Builds the object straight from the Vessels row with the given ItemStamp, using the same
    ''' column reads as LoadByItemStamp but without its reset branches. When VesselsConnectionString
    ''' is empty or no row matches, the fields not assigned keep their type defaults. Strings are
    ''' then Nothing rather than empty, and IsSynchronized is False, unlike the first constructor's
    ''' values.
    ''' </summary>
    Public Sub New(ByVal ItemStamp As String, ByVal VesselPathsCollection As clsVesselPathCollection)
        ' Registry values must be loaded before the vessels connection string is tested below.
        RegistryLoad()
        ' The given stamp is kept even when no row carries it.
        _ItemStamp = ItemStamp
        VesselPaths = VesselPathsCollection
        ' The collections that the loaders' resets empty exist from here on, empty as the first
        ' constructor makes them, also when no vessels connection is set or the load fails.
        VesselFuels = New clsFuels(_DatabaseConnectionString)
        VesselOils = New clsOils(_DatabaseConnectionString)
        VesselCargoes = New clsCargoes(_DatabaseConnectionString)
        ' With no vessels connection string nothing further runs, so VesselEngineDevices and
        ' VesselStatus are never created and stay Nothing.
        If VesselsConnectionString <> "" Then
            Dim sqlConnection As String = VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' The stamp is passed as a parameter, so its text is matched as a value and not
            ' spliced into the SQL text.
            Dim sqlStatement As String = "SELECT * FROM Vessels WHERE ItemStamp=@ItemStamp"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                ' Only the first row returned is read, ItemStamp being treated as the key. Without
                ' a row, ValidVessel stays False and only the collections further down are
                ' rebuilt.
                If myReader.Read() Then
                    ' Every plain text column follows this pattern: DBNull becomes an empty
                    ' string, any other value its ToString text.
                    If myReader.Item("VesselIMONo") Is DBNull.Value Then
                        _VesselIMONo = ""
                    Else
                        _VesselIMONo = myReader.Item("VesselIMONo").ToString
                    End If

                    If myReader.Item("VesselNo") Is DBNull.Value Then
                        _VesselNo = ""
                    Else
                        _VesselNo = myReader.Item("VesselNo").ToString
                    End If

                    If myReader.Item("VesselName") Is DBNull.Value Then
                        _VesselName = ""
                    Else
                        _VesselName = myReader.Item("VesselName").ToString
                    End If

                    If myReader.Item("VesselPrefix") Is DBNull.Value Then
                        _VesselPrefix = ""
                    Else
                        _VesselPrefix = myReader.Item("VesselPrefix").ToString
                    End If

                    If myReader.Item("VesselIMONo") Is DBNull.Value Then
                        _VesselIMONo = ""
                    Else
                        _VesselIMONo = myReader.Item("VesselIMONo").ToString
                    End If

                    If myReader.Item("VesselFlag") Is DBNull.Value Then
                        _VesselFlag = ""
                    Else
                        _VesselFlag = myReader.Item("VesselFlag").ToString
                    End If

                    If myReader.Item("VesselOwner") Is DBNull.Value Then
                        _VesselOwner = ""
                    Else
                        _VesselOwner = myReader.Item("VesselOwner").ToString
                    End If

                    If myReader.Item("VATExemptionNo") Is DBNull.Value Then
                        _VATExemptionNo = ""
                    Else
                        _VATExemptionNo = myReader.Item("VATExemptionNo").ToString
                    End If

                    ' The vessel's own database connection string. It has to be read before
                    ' GetAddressCard, FindValidityEditDate and the collection rebuild further
                    ' down, since all of them use it.
                    If myReader.Item("ConnectionString") Is DBNull.Value Then
                        _DatabaseConnectionString = ""
                    Else
                        _DatabaseConnectionString = myReader.Item("ConnectionString").ToString
                    End If

                    If myReader.Item("VesselDatabase") Is DBNull.Value Then
                        _VesselDatabase = ""
                    Else
                        _VesselDatabase = myReader.Item("VesselDatabase").ToString
                    End If

                    ' The path list is unpacked only when the column holds a non-empty string;
                    ' otherwise VesselPaths keeps the entries the caller passed in and FTPServer
                    ' stays the bare server name.
                    If (Not myReader.Item("VesselPaths") Is DBNull.Value) Then
                        If myReader.Item("VesselPaths").ToString <> "" Then
                            LoadPathsCollection(myReader.Item("VesselPaths").ToString)
                            ' FTPServer still holds the bare name from RegistryLoad at this point,
                            ' so this yields the same server-slash-first-path form the loaders
                            ' build from _FTPServerName. LoadPathsCollection must have produced at
                            ' least one entry for index 0.
                            _FTPServer = FTPServer & "/" & VesselPaths.VesselPathCollection(0).Path
                        End If
                    End If

                    If myReader.Item("VesselMailAddress") Is DBNull.Value Then
                        _VesselMailAddress = ""
                    Else
                        _VesselMailAddress = myReader.Item("VesselMailAddress").ToString
                    End If

                    If myReader.Item("VoyagerMailAddress") Is DBNull.Value Then
                        _VoyagerMailAddress = ""
                    Else
                        _VoyagerMailAddress = myReader.Item("VoyagerMailAddress").ToString
                    End If

                    If myReader.Item("VoyagerMailLogin") Is DBNull.Value Then
                        _VoyagerMailLogin = ""
                    Else
                        _VoyagerMailLogin = myReader.Item("VoyagerMailLogin").ToString
                    End If

                    If myReader.Item("VoyagerMailPassword") Is DBNull.Value Then
                        _VoyagerMailPassword = ""
                    Else
                        ' The stored password passes through funUnCode, and the Update methods
                        ' pass the field through funCode when writing. A password survives a save
                        ' and reload unchanged only while the two functions undo each other.
                        _VoyagerMailPassword = funUnCode(myReader.Item("VoyagerMailPassword").ToString)
                    End If

                    If myReader.Item("VoyagerPOP3Server") Is DBNull.Value Then
                        _VoyagerPOP3Server = ""
                    Else
                        _VoyagerPOP3Server = myReader.Item("VoyagerPOP3Server").ToString
                    End If

                    If myReader.Item("VoyagerSMTPServer") Is DBNull.Value Then
                        _VoyagerSMTPServer = ""
                    Else
                        _VoyagerSMTPServer = myReader.Item("VoyagerSMTPServer").ToString
                    End If

                    If myReader.Item("SynchronizationType") Is DBNull.Value Then
                        ' A null type falls back to FTP, as in the first constructor.
                        _SynchronizationType = "FTP"
                    Else
                        _SynchronizationType = myReader.Item("SynchronizationType").ToString
                    End If

                    ' Columns a Vessels table might lack are read inside Try groups.
                    ' SqlDataReader.Item throws IndexOutOfRangeException for an unknown column
                    ' name, and a value that does not convert to the field's type throws as well.
                    ' Either way, the group's Catch puts every field of that group back to its
                    ' default.
                    Try
                        If myReader.Item("PortOfRegistry") Is DBNull.Value Then
                            _PortOfRegistry = ""
                        Else
                            _PortOfRegistry = myReader.Item("PortOfRegistry").ToString
                        End If

                        If myReader.Item("IceClass") Is DBNull.Value Then
                            _IceClass = ""
                        Else
                            _IceClass = myReader.Item("IceClass").ToString
                        End If

                        If myReader.Item("GrossTonnage") Is DBNull.Value Then
                            _GrossTonnage = ""
                        Else
                            _GrossTonnage = myReader.Item("GrossTonnage").ToString
                        End If

                        If myReader.Item("EEDIEVI") Is DBNull.Value Then
                            _EEDIEVI = ""
                        Else
                            _EEDIEVI = myReader.Item("EEDIEVI").ToString
                        End If

                        If myReader.Item("VesselOwnerAddress") Is DBNull.Value Then
                            _VesselOwnerAddress = ""
                        Else
                            _VesselOwnerAddress = myReader.Item("VesselOwnerAddress").ToString
                        End If

                        If myReader.Item("VesselCompany") Is DBNull.Value Then
                            _VesselCompany = ""
                        Else
                            _VesselCompany = myReader.Item("VesselCompany").ToString
                        End If

                        If myReader.Item("VesselCompanyAddress") Is DBNull.Value Then
                            _VesselCompanyAddress = ""
                        Else
                            _VesselCompanyAddress = myReader.Item("VesselCompanyAddress").ToString
                        End If

                        If myReader.Item("MRVContactItemStamp") Is DBNull.Value Then
                            _MRVContactItemStamp = ""
                        Else
                            _MRVContactItemStamp = myReader.Item("MRVContactItemStamp").ToString
                        End If

                        ' GetAddressCard uses _DatabaseConnectionString, read earlier from this
                        ' row, and returns an empty string for an empty contact stamp. An
                        ' exception from the lookup also lands in this group's Catch.
                        _MRVContactCard = GetAddressCard(_MRVContactItemStamp)

                        If myReader.Item("MRVAllocationMethod") Is DBNull.Value Then
                            _MRVAllocationMethod = "Mass method"
                        Else
                            _MRVAllocationMethod = myReader.Item("MRVAllocationMethod").ToString
                        End If

                        If myReader.Item("MRVPassengerWeight") Is DBNull.Value Then
                            _MRVPassengerWeight = 0.1
                        Else
                            ' Numeric columns are assigned from the Object returned by Item
                            ' through implicit conversion; a value that does not convert throws
                            ' into the Catch below.
                            _MRVPassengerWeight = myReader.Item("MRVPassengerWeight")
                        End If

                        If myReader.Item("MRVCarWeight") Is DBNull.Value Then
                            _MRVCarWeight = 1.5
                        Else
                            _MRVCarWeight = myReader.Item("MRVCarWeight")
                        End If

                        If myReader.Item("MRVBusWeight") Is DBNull.Value Then
                            _MRVBusWeight = 15
                        Else
                            _MRVBusWeight = myReader.Item("MRVBusWeight")
                        End If

                        If myReader.Item("MRVCaravanSWeight") Is DBNull.Value Then
                            _MRVCaravanSWeight = 1
                        Else
                            _MRVCaravanSWeight = myReader.Item("MRVCaravanSWeight")
                        End If

                        If myReader.Item("MRVCaravanMWeight") Is DBNull.Value Then
                            _MRVCaravanMWeight = 2
                        Else
                            _MRVCaravanMWeight = myReader.Item("MRVCaravanMWeight")
                        End If

                        If myReader.Item("MRVCaravanLWeight") Is DBNull.Value Then
                            _MRVCaravanLWeight = 2.5
                        Else
                            _MRVCaravanLWeight = myReader.Item("MRVCaravanLWeight")
                        End If

                        If myReader.Item("MRVMobileHomeWeight") Is DBNull.Value Then
                            _MRVMobileHomeWeight = 3.5
                        Else
                            _MRVMobileHomeWeight = myReader.Item("MRVMobileHomeWeight")
                        End If

                        If myReader.Item("MRVMotorcycleWeight") Is DBNull.Value Then
                            _MRVMotorcycleWeight = 0.2
                        Else
                            _MRVMotorcycleWeight = myReader.Item("MRVMotorcycleWeight")
                        End If
                    Catch ex As Exception
                        ' Reached by a failure anywhere in the group, even on its last column, so
                        ' fields that were already read successfully, such as PortOfRegistry, are
                        ' reset too.
                        _PortOfRegistry = ""
                        _IceClass = ""
                        _GrossTonnage = ""
                        _EEDIEVI = ""
                        _VesselOwnerAddress = ""
                        _VesselCompany = ""
                        _VesselCompanyAddress = ""
                        _MRVContactItemStamp = ""
                        _MRVContactCard = ""
                        _MRVAllocationMethod = "Mass method"
                        _MRVPassengerWeight = 0.1
                        _MRVCarWeight = 1.5
                        _MRVBusWeight = 15
                        _MRVCaravanSWeight = 1
                        _MRVCaravanMWeight = 2
                        _MRVCaravanLWeight = 2.5
                        _MRVMobileHomeWeight = 3.5
                        _MRVMotorcycleWeight = 0.2
                    End Try

                    ' Empty weight has a Try of its own, so a failure here does not undo the MRV
                    ' group above, and vice versa.
                    Try
                        If myReader.Item("MRVVesselEmptyWeight") Is DBNull.Value Then
                            _MRVVesselEmptyWeight = 0
                        Else
                            _MRVVesselEmptyWeight = myReader.Item("MRVVesselEmptyWeight")
                        End If
                    Catch ex As Exception
                        _MRVVesselEmptyWeight = 0
                    End Try

                    Try
                        ' A null DWT or passenger count gives 0 here, whereas a missing or
                        ' unconvertible column gives 17356 and 12 in the Catch, so the two cases
                        ' end up with different values.
                        If myReader.Item("MRVDWT") Is DBNull.Value Then
                            _MRVDWT = 0
                        Else
                            _MRVDWT = myReader.Item("MRVDWT")
                        End If

                        If myReader.Item("MRVPassengers") Is DBNull.Value Then
                            _MRVPassengers = 0
                        Else
                            _MRVPassengers = myReader.Item("MRVPassengers")
                        End If

                    Catch ex As Exception
                        _MRVDWT = 17356
                        _MRVPassengers = 12
                    End Try

                    Try
                        ' Null and failure both give 16 for the speed.
                        If myReader.Item("VesselMaxSpeed") Is DBNull.Value Then
                            _VesselMaxSpeed = 16
                        Else
                            _VesselMaxSpeed = myReader.Item("VesselMaxSpeed")
                        End If
                    Catch ex As Exception
                        _VesselMaxSpeed = 16
                    End Try

                    Try
                        ' The column is VesselBlockCoefficient while the field is
                        ' _BlockCoefficient; null and failure both give 0.8095.
                        If myReader.Item("VesselBlockCoefficient") Is DBNull.Value Then
                            _BlockCoefficient = 0.8095
                        Else
                            _BlockCoefficient = myReader.Item("VesselBlockCoefficient")
                        End If
                    Catch ex As Exception
                        _BlockCoefficient = 0.8095
                    End Try

                    Try
                        ' A null or unreadable IsSynchronized counts as True.
                        If myReader.Item("IsSynchronized") Is DBNull.Value Then
                            _IsSynchronized = True
                        Else
                            _IsSynchronized = myReader.Item("IsSynchronized")
                        End If
                    Catch ex As Exception
                        _IsSynchronized = True
                    End Try

                    ' The ten economizer settings share this one Try, so one bad column resets all
                    ' of them.
                    Try
                        If myReader.Item("IsEconomizer") Is DBNull.Value Then
                            _IsEconomizer = False
                        Else
                            _IsEconomizer = myReader.Item("IsEconomizer")
                        End If

                        If myReader.Item("EconomizerDataSource") Is DBNull.Value Then
                            _EconomizerDataSource = "CSV data file"
                        Else
                            _EconomizerDataSource = myReader.Item("EconomizerDataSource").ToString
                        End If

                        If myReader.Item("EconomizerSeparatorSludges") Is DBNull.Value Then
                            _EconomizerSeparatorSludges = 0
                        Else
                            _EconomizerSeparatorSludges = myReader.Item("EconomizerSeparatorSludges")
                        End If

                        If myReader.Item("EconomizerFuelConsumptionRound") Is DBNull.Value Then
                            _EconomizerFuelConsumptionRound = 1
                        Else
                            _EconomizerFuelConsumptionRound = myReader.Item("EconomizerFuelConsumptionRound")
                        End If

                        If myReader.Item("EconomizerPowerConsumptionRound") Is DBNull.Value Then
                            _EconomizerPowerConsumptionRound = 1
                        Else
                            _EconomizerPowerConsumptionRound = myReader.Item("EconomizerPowerConsumptionRound")
                        End If

                        If myReader.Item("EconomizerTimeDecimalRound") Is DBNull.Value Then
                            _EconomizerTimeDecimalRound = 2
                        Else
                            _EconomizerTimeDecimalRound = myReader.Item("EconomizerTimeDecimalRound")
                        End If

                        If myReader.Item("EconomizerMEFuelDefault") Is DBNull.Value Then
                            _EconomizerMEFuelDefault = ""
                        Else
                            ' Assigned through the property rather than the field; the setter only
                            ' stores the value, so the effect equals that of the other fuel
                            ' defaults.
                            EconomizerMEFuelDefault = myReader.Item("EconomizerMEFuelDefault").ToString
                        End If

                        If myReader.Item("EconomizerAEFuelDefault") Is DBNull.Value Then
                            _EconomizerAEFuelDefault = ""
                        Else
                            _EconomizerAEFuelDefault = myReader.Item("EconomizerAEFuelDefault").ToString
                        End If

                        If myReader.Item("EconomizerBoilerFuelDefault") Is DBNull.Value Then
                            _EconomizerBoilerFuelDefault = ""
                        Else
                            _EconomizerBoilerFuelDefault = myReader.Item("EconomizerBoilerFuelDefault").ToString
                        End If

                        If myReader.Item("EconomizerIncineratorFuelDefault") Is DBNull.Value Then
                            _EconomizerIncineratorFuelDefault = ""
                        Else
                            _EconomizerIncineratorFuelDefault = myReader.Item("EconomizerIncineratorFuelDefault").ToString
                        End If

                    Catch ex As Exception
                        _IsEconomizer = False
                        _EconomizerDataSource = "CSV data file"
                        _EconomizerSeparatorSludges = 0
                        _EconomizerFuelConsumptionRound = 1
                        _EconomizerPowerConsumptionRound = 1
                        _EconomizerTimeDecimalRound = 2
                        _EconomizerMEFuelDefault = ""
                        _EconomizerAEFuelDefault = ""
                        _EconomizerBoilerFuelDefault = ""
                        _EconomizerIncineratorFuelDefault = ""
                    End Try

                    ' FindValidityEditDate queries the vessel's own database through
                    ' DatabaseConnectionString, so it must follow the ConnectionString read;
                    ' MinEditDate is then counted back from the result.
                    _ValidityEditDate = FindValidityEditDate()
                    _MinEditDate = FindMinEditDate()

                    ' ValidVessel turns True only once every group above has been read or
                    ' defaulted.
                    _ValidVessel = True
                End If
                ' The reader is closed before the connection, and the collections below are built
                ' after both are closed.
                myReader.Close()
                myConnection.Close()

                ' The collections are rebuilt with the row's connection string and VesselStatus
                ' with its prefix. This also runs when no row matched, with both strings still
                ' Nothing.
                VesselFuels = New clsFuels(_DatabaseConnectionString)
                VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                VesselOils = New clsOils(_DatabaseConnectionString)
                VesselCargoes = New clsCargoes(_DatabaseConnectionString)
                VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)

            Catch ex As Exception
                ' Any exception from opening, reading or rebuilding is shown and swallowed, so the
                ' constructor returns normally. Depending on where it failed, ValidVessel may
                ' still be False and VesselEngineDevices or VesselStatus may be Nothing.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

#End Region

#Region " Procedures "
    ''' <summary>
    ''' Reads three values from subkeys of the program's key under the current user: the vessels
    ''' connection string, the FTP server name and the system version. OpenSubKey opens read-only
    ''' and returns Nothing for a missing key, and GetValue is called on its result directly. Each
    ''' of the three subkeys must therefore exist before an instance is built.
    ''' </summary>
    Private Sub RegistryLoad()
        Dim reg As RegistryKey

        reg = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ConnectionStrings")
        ' The connection string is stored under CS_VESSELSDB and passed through funUnCode before
        ' use, the same treatment FindMinEditDate gives the ValidityEdit setting.
        VesselsConnectionString = funUnCode(reg.GetValue("CS_VESSELSDB", ""))

        reg = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\ServerFTP")
        ' FTPServer holds the bare server name here, and _FTPServerName keeps it for the loaders,
        ' which append the first vessel path to it.
        _FTPServerName = reg.GetValue("ServerName", "")
        FTPServer = _FTPServerName

        reg = Registry.CurrentUser.OpenSubKey("Software\ZALVINIA\System")
        ' The SystemVersion value becomes DBSystem; the loaders never change it.
        DBSystem = reg.GetValue("SystemVersion", "")
    End Sub

    ''' <summary>
    ''' Reloads this instance in place from the Vessels row with the given stamp. A non-empty stamp
    ''' with a vessels connection string runs the read. A non-empty stamp without one, or an empty
    ''' stamp, resets every field to the first constructor's defaults under a new GUID, empties the
    ''' fuel, oil and cargo collections and restores the eight default paths. When the query finds
    ''' no row, the fields keep the previous load's values apart from the stamp, and the collections
    ''' are rebuilt over the previous connection string.
    ''' </summary>
    Sub LoadByItemStamp(ByVal ItemStamp As String)
        ' An empty stamp goes straight to the reset at the end rather than to a query.
        If ItemStamp <> "" Then
            ' Set before the query, so the requested stamp is kept even when no row matches.
            _ItemStamp = ItemStamp
            ' Without a vessels connection string, the stamp just set is replaced by a new GUID in
            ' the reset branch below.
            If VesselsConnectionString <> "" Then
                Dim sqlConnection As String = VesselsConnectionString
                Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

                Dim sqlStatement As String = "SELECT * FROM Vessels WHERE ItemStamp=@ItemStamp"
                Dim myCommand As New SqlCommand(sqlStatement, myConnection)
                myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try
                    ' If opening fails, the Catch at the end shows the message and every field
                    ' keeps the value it had before the call, except the stamp set above.
                    myConnection.Open()
                    Dim myReader As SqlDataReader
                    myReader = myCommand.ExecuteReader()

                    ' Only the first row is read; when none exists, ValidVessel keeps whatever the
                    ' previous load left.
                    If myReader.Read() Then
                        If myReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = myReader.Item("VesselIMONo").ToString
                        End If

                        If myReader.Item("VesselNo") Is DBNull.Value Then
                            _VesselNo = ""
                        Else
                            _VesselNo = myReader.Item("VesselNo").ToString
                        End If

                        If myReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = myReader.Item("VesselName").ToString
                        End If

                        If myReader.Item("VesselPrefix") Is DBNull.Value Then
                            _VesselPrefix = ""
                        Else
                            _VesselPrefix = myReader.Item("VesselPrefix").ToString
                        End If

                        If myReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = myReader.Item("VesselIMONo").ToString
                        End If

                        If myReader.Item("VesselFlag") Is DBNull.Value Then
                            _VesselFlag = ""
                        Else
                            _VesselFlag = myReader.Item("VesselFlag").ToString
                        End If

                        If myReader.Item("VesselOwner") Is DBNull.Value Then
                            _VesselOwner = ""
                        Else
                            _VesselOwner = myReader.Item("VesselOwner").ToString
                        End If

                        If myReader.Item("VATExemptionNo") Is DBNull.Value Then
                            _VATExemptionNo = ""
                        Else
                            _VATExemptionNo = myReader.Item("VATExemptionNo").ToString
                        End If

                        ' Read before GetAddressCard, FindValidityEditDate and the collection
                        ' rebuild, which all use this string.
                        If myReader.Item("ConnectionString") Is DBNull.Value Then
                            _DatabaseConnectionString = ""
                        Else
                            _DatabaseConnectionString = myReader.Item("ConnectionString").ToString
                        End If

                        If myReader.Item("VesselDatabase") Is DBNull.Value Then
                            _VesselDatabase = ""
                        Else
                            _VesselDatabase = myReader.Item("VesselDatabase").ToString
                        End If

                        ' A null or empty VesselPaths column leaves the current path entries and
                        ' the FTPServer value of the previous load in place.
                        If (Not myReader.Item("VesselPaths") Is DBNull.Value) Then
                            If myReader.Item("VesselPaths").ToString <> "" Then
                                LoadPathsCollection(myReader.Item("VesselPaths").ToString)
                                ' Appends to the server name as RegistryLoad read it, not to FTPServer, which
                                ' holds the path of an earlier load already.
                                _FTPServer = _FTPServerName & "/" & VesselPaths.VesselPathCollection(0).Path
                            End If
                        End If

                        If myReader.Item("VesselMailAddress") Is DBNull.Value Then
                            _VesselMailAddress = ""
                        Else
                            _VesselMailAddress = myReader.Item("VesselMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailAddress") Is DBNull.Value Then
                            _VoyagerMailAddress = ""
                        Else
                            _VoyagerMailAddress = myReader.Item("VoyagerMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailLogin") Is DBNull.Value Then
                            _VoyagerMailLogin = ""
                        Else
                            _VoyagerMailLogin = myReader.Item("VoyagerMailLogin").ToString
                        End If

                        If myReader.Item("VoyagerMailPassword") Is DBNull.Value Then
                            _VoyagerMailPassword = ""
                        Else
                            ' Same funUnCode step as in the constructor; funCode in the Update
                            ' methods writes the field back.
                            _VoyagerMailPassword = funUnCode(myReader.Item("VoyagerMailPassword").ToString)
                        End If

                        If myReader.Item("VoyagerPOP3Server") Is DBNull.Value Then
                            _VoyagerPOP3Server = ""
                        Else
                            _VoyagerPOP3Server = myReader.Item("VoyagerPOP3Server").ToString
                        End If

                        If myReader.Item("VoyagerSMTPServer") Is DBNull.Value Then
                            _VoyagerSMTPServer = ""
                        Else
                            _VoyagerSMTPServer = myReader.Item("VoyagerSMTPServer").ToString
                        End If

                        If myReader.Item("SynchronizationType") Is DBNull.Value Then
                            _SynchronizationType = "FTP"
                        Else
                            _SynchronizationType = myReader.Item("SynchronizationType").ToString
                        End If

                        ' First optional group: registry, ownership and MRV columns, which fall
                        ' back together if any of them fails.
                        Try
                            If myReader.Item("PortOfRegistry") Is DBNull.Value Then
                                _PortOfRegistry = ""
                            Else
                                _PortOfRegistry = myReader.Item("PortOfRegistry").ToString
                            End If

                            If myReader.Item("IceClass") Is DBNull.Value Then
                                _IceClass = ""
                            Else
                                _IceClass = myReader.Item("IceClass").ToString
                            End If

                            If myReader.Item("GrossTonnage") Is DBNull.Value Then
                                _GrossTonnage = ""
                            Else
                                _GrossTonnage = myReader.Item("GrossTonnage").ToString
                            End If

                            If myReader.Item("EEDIEVI") Is DBNull.Value Then
                                _EEDIEVI = ""
                            Else
                                _EEDIEVI = myReader.Item("EEDIEVI").ToString
                            End If

                            If myReader.Item("VesselOwnerAddress") Is DBNull.Value Then
                                _VesselOwnerAddress = ""
                            Else
                                _VesselOwnerAddress = myReader.Item("VesselOwnerAddress").ToString
                            End If

                            If myReader.Item("VesselCompany") Is DBNull.Value Then
                                _VesselCompany = ""
                            Else
                                _VesselCompany = myReader.Item("VesselCompany").ToString
                            End If

                            If myReader.Item("VesselCompanyAddress") Is DBNull.Value Then
                                _VesselCompanyAddress = ""
                            Else
                                _VesselCompanyAddress = myReader.Item("VesselCompanyAddress").ToString
                            End If

                            If myReader.Item("MRVContactItemStamp") Is DBNull.Value Then
                                _MRVContactItemStamp = ""
                            Else
                                _MRVContactItemStamp = myReader.Item("MRVContactItemStamp").ToString
                            End If

                            ' Called inside the group, so an exception from the address lookup
                            ' also resets every field of the group.
                            _MRVContactCard = GetAddressCard(_MRVContactItemStamp)

                            If myReader.Item("MRVAllocationMethod") Is DBNull.Value Then
                                _MRVAllocationMethod = "Mass method"
                            Else
                                _MRVAllocationMethod = myReader.Item("MRVAllocationMethod").ToString
                            End If

                            ' A null weight gets the first constructor's figure, 0.1 for
                            ' passengers.
                            If myReader.Item("MRVPassengerWeight") Is DBNull.Value Then
                                _MRVPassengerWeight = 0.1
                            Else
                                _MRVPassengerWeight = myReader.Item("MRVPassengerWeight")
                            End If

                            If myReader.Item("MRVCarWeight") Is DBNull.Value Then
                                _MRVCarWeight = 1.5
                            Else
                                _MRVCarWeight = myReader.Item("MRVCarWeight")
                            End If

                            If myReader.Item("MRVBusWeight") Is DBNull.Value Then
                                _MRVBusWeight = 15
                            Else
                                _MRVBusWeight = myReader.Item("MRVBusWeight")
                            End If

                            If myReader.Item("MRVCaravanSWeight") Is DBNull.Value Then
                                _MRVCaravanSWeight = 1
                            Else
                                _MRVCaravanSWeight = myReader.Item("MRVCaravanSWeight")
                            End If

                            If myReader.Item("MRVCaravanMWeight") Is DBNull.Value Then
                                _MRVCaravanMWeight = 2
                            Else
                                _MRVCaravanMWeight = myReader.Item("MRVCaravanMWeight")
                            End If

                            If myReader.Item("MRVCaravanLWeight") Is DBNull.Value Then
                                _MRVCaravanLWeight = 2.5
                            Else
                                _MRVCaravanLWeight = myReader.Item("MRVCaravanLWeight")
                            End If

                            If myReader.Item("MRVMobileHomeWeight") Is DBNull.Value Then
                                _MRVMobileHomeWeight = 3.5
                            Else
                                _MRVMobileHomeWeight = myReader.Item("MRVMobileHomeWeight")
                            End If

                            If myReader.Item("MRVMotorcycleWeight") Is DBNull.Value Then
                                _MRVMotorcycleWeight = 0.2
                            Else
                                _MRVMotorcycleWeight = myReader.Item("MRVMotorcycleWeight")
                            End If
                        Catch ex As Exception
                            ' Whole-group fallback, identical to the constructor's.
                            _PortOfRegistry = ""
                            _IceClass = ""
                            _GrossTonnage = ""
                            _EEDIEVI = ""
                            _VesselOwnerAddress = ""
                            _VesselCompany = ""
                            _VesselCompanyAddress = ""
                            _MRVContactItemStamp = ""
                            _MRVContactCard = ""
                            _MRVAllocationMethod = "Mass method"
                            _MRVPassengerWeight = 0.1
                            _MRVCarWeight = 1.5
                            _MRVBusWeight = 15
                            _MRVCaravanSWeight = 1
                            _MRVCaravanMWeight = 2
                            _MRVCaravanLWeight = 2.5
                            _MRVMobileHomeWeight = 3.5
                            _MRVMotorcycleWeight = 0.2
                        End Try

                        ' Separate Try, so an empty weight problem cannot disturb the MRV group
                        ' above.
                        Try
                            If myReader.Item("MRVVesselEmptyWeight") Is DBNull.Value Then
                                _MRVVesselEmptyWeight = 0
                            Else
                                _MRVVesselEmptyWeight = myReader.Item("MRVVesselEmptyWeight")
                            End If
                        Catch ex As Exception
                            _MRVVesselEmptyWeight = 0
                        End Try

                        ' Null gives 0, while failure gives 17356 and 12, as in the constructor.
                        Try
                            If myReader.Item("MRVDWT") Is DBNull.Value Then
                                _MRVDWT = 0
                            Else
                                _MRVDWT = myReader.Item("MRVDWT")
                            End If

                            If myReader.Item("MRVPassengers") Is DBNull.Value Then
                                _MRVPassengers = 0
                            Else
                                _MRVPassengers = myReader.Item("MRVPassengers")
                            End If

                        Catch ex As Exception
                            _MRVDWT = 17356
                            _MRVPassengers = 12
                        End Try

                        Try
                            If myReader.Item("VesselMaxSpeed") Is DBNull.Value Then
                                _VesselMaxSpeed = 16
                            Else
                                _VesselMaxSpeed = myReader.Item("VesselMaxSpeed")
                            End If
                        Catch ex As Exception
                            _VesselMaxSpeed = 16
                        End Try

                        Try
                            If myReader.Item("VesselBlockCoefficient") Is DBNull.Value Then
                                _BlockCoefficient = 0.8095
                            Else
                                _BlockCoefficient = myReader.Item("VesselBlockCoefficient")
                            End If
                        Catch ex As Exception
                            _BlockCoefficient = 0.8095
                        End Try

                        ' Synchronization flag in its own Try; True on null or failure.
                        Try
                            If myReader.Item("IsSynchronized") Is DBNull.Value Then
                                _IsSynchronized = True
                            Else
                                ' A bit column arrives as Boolean; other stored types go through
                                ' VB's conversion to Boolean, and a failure means True.
                                _IsSynchronized = myReader.Item("IsSynchronized")
                            End If
                        Catch ex As Exception
                            _IsSynchronized = True
                        End Try
                        ' Shared economizer Try, so one unreadable economizer column resets all
                        ' ten settings.
                        Try
                            If myReader.Item("IsEconomizer") Is DBNull.Value Then
                                _IsEconomizer = False
                            Else
                                _IsEconomizer = myReader.Item("IsEconomizer")
                            End If

                            If myReader.Item("EconomizerDataSource") Is DBNull.Value Then
                                _EconomizerDataSource = "CSV data file"
                            Else
                                _EconomizerDataSource = myReader.Item("EconomizerDataSource").ToString
                            End If

                            If myReader.Item("EconomizerSeparatorSludges") Is DBNull.Value Then
                                _EconomizerSeparatorSludges = 0
                            Else
                                _EconomizerSeparatorSludges = myReader.Item("EconomizerSeparatorSludges")
                            End If

                            If myReader.Item("EconomizerFuelConsumptionRound") Is DBNull.Value Then
                                _EconomizerFuelConsumptionRound = 1
                            Else
                                _EconomizerFuelConsumptionRound = myReader.Item("EconomizerFuelConsumptionRound")
                            End If

                            If myReader.Item("EconomizerPowerConsumptionRound") Is DBNull.Value Then
                                _EconomizerPowerConsumptionRound = 1
                            Else
                                _EconomizerPowerConsumptionRound = myReader.Item("EconomizerPowerConsumptionRound")
                            End If

                            If myReader.Item("EconomizerTimeDecimalRound") Is DBNull.Value Then
                                _EconomizerTimeDecimalRound = 2
                            Else
                                _EconomizerTimeDecimalRound = myReader.Item("EconomizerTimeDecimalRound")
                            End If

                            If myReader.Item("EconomizerMEFuelDefault") Is DBNull.Value Then
                                _EconomizerMEFuelDefault = ""
                            Else
                                EconomizerMEFuelDefault = myReader.Item("EconomizerMEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerAEFuelDefault") Is DBNull.Value Then
                                _EconomizerAEFuelDefault = ""
                            Else
                                _EconomizerAEFuelDefault = myReader.Item("EconomizerAEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerBoilerFuelDefault") Is DBNull.Value Then
                                _EconomizerBoilerFuelDefault = ""
                            Else
                                _EconomizerBoilerFuelDefault = myReader.Item("EconomizerBoilerFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerIncineratorFuelDefault") Is DBNull.Value Then
                                _EconomizerIncineratorFuelDefault = ""
                            Else
                                _EconomizerIncineratorFuelDefault = myReader.Item("EconomizerIncineratorFuelDefault").ToString
                            End If

                        Catch ex As Exception
                            _IsEconomizer = False
                            _EconomizerDataSource = "CSV data file"
                            _EconomizerSeparatorSludges = 0
                            _EconomizerFuelConsumptionRound = 1
                            _EconomizerPowerConsumptionRound = 1
                            _EconomizerTimeDecimalRound = 2
                            _EconomizerMEFuelDefault = ""
                            _EconomizerAEFuelDefault = ""
                            _EconomizerBoilerFuelDefault = ""
                            _EconomizerIncineratorFuelDefault = ""
                        End Try

                        ' The date pair is recomputed for every row read, from this vessel's own
                        ' database.
                        _ValidityEditDate = FindValidityEditDate()
                        _MinEditDate = FindMinEditDate()

                        ' Set after every group has been handled; an exception before this line
                        ' leaves ValidVessel as it was.
                        _ValidVessel = True
                    End If
                    myReader.Close()
                    myConnection.Close()

                    ' The collection objects are replaced rather than refilled, so a reference to
                    ' an old object held elsewhere keeps pointing at that old object. The reset
                    ' branches clear fuels, oils and cargoes in place instead.
                    VesselFuels = New clsFuels(_DatabaseConnectionString)
                    VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                    VesselOils = New clsOils(_DatabaseConnectionString)
                    VesselCargoes = New clsCargoes(_DatabaseConnectionString)
                    VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)

                Catch ex As Exception
                    ' Shown and swallowed; the caller receives no exception and only sees the
                    ' message box.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Reset for a missing vessels connection string: the object becomes a blank vessel
                ' under a new GUID, with the same defaults as the first constructor.
                _ItemStamp = Guid.NewGuid.ToString
                _VesselNo = ""
                _VesselName = ""
                _VesselPrefix = ""
                _VesselIMONo = ""
                _VesselFlag = ""
                _VesselOwner = ""
                _VATExemptionNo = ""
                _ValidVessel = False
                ' The vessel database string is emptied here, so the engine devices and
                ' VesselStatus rebuilt below receive an empty string.
                _DatabaseConnectionString = ""
                _VesselDatabase = ""
                _VesselMailAddress = ""
                _VoyagerMailAddress = ""
                _VoyagerMailLogin = ""
                _VoyagerMailPassword = ""
                _VoyagerPOP3Server = ""
                _VoyagerSMTPServer = ""
                _IsSynchronized = True
                _SynchronizationType = "FTP"
                _IsEconomizer = False
                _EconomizerDataSource = "CSV data file"
                _EconomizerSeparatorSludges = 0
                _EconomizerFuelConsumptionRound = 1
                _EconomizerPowerConsumptionRound = 1
                _EconomizerTimeDecimalRound = 2
                _EconomizerMEFuelDefault = ""
                _EconomizerAEFuelDefault = ""
                _EconomizerBoilerFuelDefault = ""
                _EconomizerIncineratorFuelDefault = ""
                ' Today first, then FindMinEditDate, which reads the new ValidityEditDate through
                ' the property.
                _ValidityEditDate = Today()
                _MinEditDate = FindMinEditDate()
                _PortOfRegistry = ""
                _IceClass = ""
                _BlockCoefficient = 0.8095
                _GrossTonnage = ""
                _MRVDWT = 17356
                _MRVPassengers = 12
                _VesselMaxSpeed = 16
                _MRVVesselEmptyWeight = 0
                _EEDIEVI = ""
                _VesselOwnerAddress = ""
                _VesselCompany = ""
                _VesselCompanyAddress = ""
                _MRVContactItemStamp = ""
                _MRVContactCard = ""
                _MRVAllocationMethod = "Mass method"
                _MRVPassengerWeight = 0.1
                _MRVCarWeight = 1.5
                _MRVBusWeight = 15
                _MRVCaravanSWeight = 1
                _MRVCaravanMWeight = 2
                _MRVCaravanLWeight = 2.5
                _MRVMobileHomeWeight = 3.5
                _MRVMotorcycleWeight = 0.2

                ' The fuel, oil and cargo collections are emptied in place, so they must already
                ' exist from an earlier load or a constructor. The engine devices and VesselStatus
                ' are replaced instead, using the now empty connection string and prefix.
                VesselFuels.FuelsCollection.Clear()
                VesselOils.OilsCollection.Clear()
                VesselCargoes.CargoesCollection.Clear()
                VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
                ' The path collection is emptied and refilled with the eight defaults in the
                ' constructor's order, so entry 0 exists again afterwards.
                VesselPaths.VesselPathCollection.Clear()

                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
            End If
        Else
            ' Reset for an empty stamp, identical to the branch for a missing connection string.
            _ItemStamp = Guid.NewGuid.ToString
            _VesselNo = ""
            _VesselName = ""
            _VesselPrefix = ""
            _VesselIMONo = ""
            _VesselFlag = ""
            _VesselOwner = ""
            _VATExemptionNo = ""
            _ValidVessel = False
            _DatabaseConnectionString = ""
            _VesselDatabase = ""
            _VesselMailAddress = ""
            _VoyagerMailAddress = ""
            _VoyagerMailLogin = ""
            _VoyagerMailPassword = ""
            _VoyagerPOP3Server = ""
            _VoyagerSMTPServer = ""
            _IsSynchronized = True
            _SynchronizationType = "FTP"
            _IsEconomizer = False
            _EconomizerDataSource = "CSV data file"
            _EconomizerSeparatorSludges = 0
            _EconomizerFuelConsumptionRound = 1
            _EconomizerPowerConsumptionRound = 1
            _EconomizerTimeDecimalRound = 2
            _EconomizerMEFuelDefault = ""
            _EconomizerAEFuelDefault = ""
            _EconomizerBoilerFuelDefault = ""
            _EconomizerIncineratorFuelDefault = ""
            _ValidityEditDate = Today()
            _MinEditDate = FindMinEditDate()
            _PortOfRegistry = ""
            _IceClass = ""
            _BlockCoefficient = 0.8095
            _GrossTonnage = ""
            _MRVVesselEmptyWeight = 0
            _MRVDWT = 17356
            _MRVPassengers = 12
            _VesselMaxSpeed = 16
            _EEDIEVI = ""
            _VesselOwnerAddress = ""
            _VesselCompany = ""
            _VesselCompanyAddress = ""
            _MRVContactItemStamp = ""
            _MRVContactCard = ""
            _MRVAllocationMethod = "Mass method"
            _MRVPassengerWeight = 0.1
            _MRVCarWeight = 1.5
            _MRVBusWeight = 15
            _MRVCaravanSWeight = 1
            _MRVCaravanMWeight = 2
            _MRVCaravanLWeight = 2.5
            _MRVMobileHomeWeight = 3.5
            _MRVMotorcycleWeight = 0.2

            VesselFuels.FuelsCollection.Clear()
            VesselOils.OilsCollection.Clear()
            VesselCargoes.CargoesCollection.Clear()
            VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
            VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
            VesselPaths.VesselPathCollection.Clear()

            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
        End If
    End Sub

    ''' <summary>
    ''' Reloads this instance from the first Vessels row whose VesselName equals the argument,
    ''' taking the ItemStamp from that row. The query has no ORDER BY, so when several rows share
    ''' the name, SQL Server decides which one Read returns first. An empty name or a missing
    ''' vessels connection string leads to the same blank reset as in LoadByItemStamp.
    ''' </summary>
    Sub LoadByName(ByVal nVesselName As String)
        If nVesselName <> "" Then
            ' Set before the query. If no row matches, the object keeps this name together with
            ' the rest of the previous vessel, its stamp included.
            _VesselName = nVesselName
            ' Without a vessels connection string, the name just set is discarded by the reset
            ' below.
            If VesselsConnectionString <> "" Then
                Dim sqlConnection As String = VesselsConnectionString
                Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

                ' The name is matched as a parameter; how case and trailing spaces compare is
                ' decided by the column's collation in SQL Server.
                Dim sqlStatement As String = "SELECT * FROM Vessels WHERE VesselName=@VesselName"
                Dim myCommand As New SqlCommand(sqlStatement, myConnection)
                myCommand.Parameters.AddWithValue("@VesselName", nVesselName)

                Try
                    ' A failure while opening leaves every field as before apart from the name set
                    ' above.
                    myConnection.Open()
                    Dim myReader As SqlDataReader
                    myReader = myCommand.ExecuteReader()

                    If myReader.Read() Then
                        ' The stamp comes from the row here, so after a successful load UpdateEdit
                        ' and UpdateDelete address that row. A null stamp becomes an empty string.
                        If myReader.Item("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = myReader.Item("ItemStamp").ToString
                        End If

                        If myReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = myReader.Item("VesselIMONo").ToString
                        End If

                        If myReader.Item("VesselNo") Is DBNull.Value Then
                            _VesselNo = ""
                        Else
                            _VesselNo = myReader.Item("VesselNo").ToString
                        End If

                        ' Overwritten with the stored spelling of the name.
                        If myReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = myReader.Item("VesselName").ToString
                        End If

                        ' The prefix from the row is what VesselStatus is rebuilt with after the
                        ' reader closes.
                        If myReader.Item("VesselPrefix") Is DBNull.Value Then
                            _VesselPrefix = ""
                        Else
                            _VesselPrefix = myReader.Item("VesselPrefix").ToString
                        End If

                        If myReader.Item("VesselFlag") Is DBNull.Value Then
                            _VesselFlag = ""
                        Else
                            _VesselFlag = myReader.Item("VesselFlag").ToString
                        End If

                        If myReader.Item("VesselOwner") Is DBNull.Value Then
                            _VesselOwner = ""
                        Else
                            _VesselOwner = myReader.Item("VesselOwner").ToString
                        End If

                        If myReader.Item("VATExemptionNo") Is DBNull.Value Then
                            _VATExemptionNo = ""
                        Else
                            _VATExemptionNo = myReader.Item("VATExemptionNo").ToString
                        End If

                        ' Vessel database connection string, used by GetAddressCard,
                        ' FindValidityEditDate and the rebuilt collections further down.
                        If myReader.Item("ConnectionString") Is DBNull.Value Then
                            _DatabaseConnectionString = ""
                        Else
                            _DatabaseConnectionString = myReader.Item("ConnectionString").ToString
                        End If

                        If myReader.Item("VesselDatabase") Is DBNull.Value Then
                            _VesselDatabase = ""
                        Else
                            _VesselDatabase = myReader.Item("VesselDatabase").ToString
                        End If
                        ' Unpacked only for a non-empty column; LoadPathsCollection clears
                        ' VesselPaths before refilling it.
                        If (Not myReader.Item("VesselPaths") Is DBNull.Value) Then
                            If myReader.Item("VesselPaths").ToString <> "" Then
                                LoadPathsCollection(myReader.Item("VesselPaths").ToString)
                                ' Appends to the server name as RegistryLoad read it, not to FTPServer, which
                                ' holds the path of an earlier load already; entry 0 must exist.
                                _FTPServer = _FTPServerName & "/" & VesselPaths.VesselPathCollection(0).Path
                            End If
                        End If

                        If myReader.Item("VesselMailAddress") Is DBNull.Value Then
                            _VesselMailAddress = ""
                        Else
                            _VesselMailAddress = myReader.Item("VesselMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailAddress") Is DBNull.Value Then
                            _VoyagerMailAddress = ""
                        Else
                            _VoyagerMailAddress = myReader.Item("VoyagerMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailLogin") Is DBNull.Value Then
                            _VoyagerMailLogin = ""
                        Else
                            _VoyagerMailLogin = myReader.Item("VoyagerMailLogin").ToString
                        End If

                        If myReader.Item("VoyagerMailPassword") Is DBNull.Value Then
                            _VoyagerMailPassword = ""
                        Else
                            ' Same password handling as the other readers: funUnCode on load,
                            ' funCode on save.
                            _VoyagerMailPassword = funUnCode(myReader.Item("VoyagerMailPassword").ToString)
                        End If

                        If myReader.Item("VoyagerPOP3Server") Is DBNull.Value Then
                            _VoyagerPOP3Server = ""
                        Else
                            _VoyagerPOP3Server = myReader.Item("VoyagerPOP3Server").ToString
                        End If

                        If myReader.Item("VoyagerSMTPServer") Is DBNull.Value Then
                            _VoyagerSMTPServer = ""
                        Else
                            _VoyagerSMTPServer = myReader.Item("VoyagerSMTPServer").ToString
                        End If

                        If myReader.Item("SynchronizationType") Is DBNull.Value Then
                            _SynchronizationType = "FTP"
                        Else
                            _SynchronizationType = myReader.Item("SynchronizationType").ToString
                        End If

                        ' First optional group, with the same whole-group fallback as the other
                        ' readers.
                        Try
                            If myReader.Item("PortOfRegistry") Is DBNull.Value Then
                                _PortOfRegistry = ""
                            Else
                                _PortOfRegistry = myReader.Item("PortOfRegistry").ToString
                            End If

                            If myReader.Item("IceClass") Is DBNull.Value Then
                                _IceClass = ""
                            Else
                                _IceClass = myReader.Item("IceClass").ToString
                            End If

                            If myReader.Item("GrossTonnage") Is DBNull.Value Then
                                _GrossTonnage = ""
                            Else
                                _GrossTonnage = myReader.Item("GrossTonnage").ToString
                            End If

                            If myReader.Item("EEDIEVI") Is DBNull.Value Then
                                _EEDIEVI = ""
                            Else
                                _EEDIEVI = myReader.Item("EEDIEVI").ToString
                            End If

                            If myReader.Item("VesselOwnerAddress") Is DBNull.Value Then
                                _VesselOwnerAddress = ""
                            Else
                                _VesselOwnerAddress = myReader.Item("VesselOwnerAddress").ToString
                            End If

                            If myReader.Item("VesselCompany") Is DBNull.Value Then
                                _VesselCompany = ""
                            Else
                                _VesselCompany = myReader.Item("VesselCompany").ToString
                            End If

                            If myReader.Item("VesselCompanyAddress") Is DBNull.Value Then
                                _VesselCompanyAddress = ""
                            Else
                                _VesselCompanyAddress = myReader.Item("VesselCompanyAddress").ToString
                            End If

                            If myReader.Item("MRVContactItemStamp") Is DBNull.Value Then
                                _MRVContactItemStamp = ""
                            Else
                                _MRVContactItemStamp = myReader.Item("MRVContactItemStamp").ToString
                            End If

                            ' The card is rebuilt from the contact stamp just read, through the
                            ' vessel database string read earlier in this row.
                            _MRVContactCard = GetAddressCard(_MRVContactItemStamp)

                            If myReader.Item("MRVAllocationMethod") Is DBNull.Value Then
                                _MRVAllocationMethod = "Mass method"
                            Else
                                _MRVAllocationMethod = myReader.Item("MRVAllocationMethod").ToString
                            End If

                            ' A null passenger weight gives 0.1; each weight below follows the
                            ' same null rule with its own figure.
                            If myReader.Item("MRVPassengerWeight") Is DBNull.Value Then
                                _MRVPassengerWeight = 0.1
                            Else
                                _MRVPassengerWeight = myReader.Item("MRVPassengerWeight")
                            End If

                            If myReader.Item("MRVCarWeight") Is DBNull.Value Then
                                _MRVCarWeight = 1.5
                            Else
                                _MRVCarWeight = myReader.Item("MRVCarWeight")
                            End If

                            If myReader.Item("MRVBusWeight") Is DBNull.Value Then
                                _MRVBusWeight = 15
                            Else
                                _MRVBusWeight = myReader.Item("MRVBusWeight")
                            End If

                            If myReader.Item("MRVCaravanSWeight") Is DBNull.Value Then
                                _MRVCaravanSWeight = 1
                            Else
                                _MRVCaravanSWeight = myReader.Item("MRVCaravanSWeight")
                            End If

                            If myReader.Item("MRVCaravanMWeight") Is DBNull.Value Then
                                _MRVCaravanMWeight = 2
                            Else
                                _MRVCaravanMWeight = myReader.Item("MRVCaravanMWeight")
                            End If

                            If myReader.Item("MRVCaravanLWeight") Is DBNull.Value Then
                                _MRVCaravanLWeight = 2.5
                            Else
                                _MRVCaravanLWeight = myReader.Item("MRVCaravanLWeight")
                            End If

                            If myReader.Item("MRVMobileHomeWeight") Is DBNull.Value Then
                                _MRVMobileHomeWeight = 3.5
                            Else
                                _MRVMobileHomeWeight = myReader.Item("MRVMobileHomeWeight")
                            End If

                            If myReader.Item("MRVMotorcycleWeight") Is DBNull.Value Then
                                _MRVMotorcycleWeight = 0.2
                            Else
                                _MRVMotorcycleWeight = myReader.Item("MRVMotorcycleWeight")
                            End If
                        Catch ex As Exception
                            ' As in the other readers, the whole group falls back together,
                            ' including values already read.
                            _PortOfRegistry = ""
                            _IceClass = ""
                            _GrossTonnage = ""
                            _EEDIEVI = ""
                            _VesselOwnerAddress = ""
                            _VesselCompany = ""
                            _VesselCompanyAddress = ""
                            _MRVContactItemStamp = ""
                            _MRVContactCard = ""
                            _MRVAllocationMethod = "Mass method"
                            _MRVPassengerWeight = 0.1
                            _MRVCarWeight = 1.5
                            _MRVBusWeight = 15
                            _MRVCaravanSWeight = 1
                            _MRVCaravanMWeight = 2
                            _MRVCaravanLWeight = 2.5
                            _MRVMobileHomeWeight = 3.5
                            _MRVMotorcycleWeight = 0.2
                        End Try

                        Try
                            ' Empty weight: 0 on null and on failure.
                            If myReader.Item("MRVVesselEmptyWeight") Is DBNull.Value Then
                                _MRVVesselEmptyWeight = 0
                            Else
                                _MRVVesselEmptyWeight = myReader.Item("MRVVesselEmptyWeight")
                            End If
                        Catch ex As Exception
                            _MRVVesselEmptyWeight = 0
                        End Try

                        Try
                            ' Null gives 0; only a missing or unconvertible column reaches the
                            ' 17356 and 12 in the Catch.
                            If myReader.Item("MRVDWT") Is DBNull.Value Then
                                _MRVDWT = 0
                            Else
                                _MRVDWT = myReader.Item("MRVDWT")
                            End If

                            If myReader.Item("MRVPassengers") Is DBNull.Value Then
                                _MRVPassengers = 0
                            Else
                                _MRVPassengers = myReader.Item("MRVPassengers")
                            End If

                        Catch ex As Exception
                            ' These two are the failure values; a null column gave 0 above.
                            _MRVDWT = 17356
                            _MRVPassengers = 12
                        End Try

                        Try
                            If myReader.Item("VesselMaxSpeed") Is DBNull.Value Then
                                _VesselMaxSpeed = 16
                            Else
                                _VesselMaxSpeed = myReader.Item("VesselMaxSpeed")
                            End If
                        Catch ex As Exception
                            _VesselMaxSpeed = 16
                        End Try

                        ' Block coefficient from the VesselBlockCoefficient column, with 0.8095
                        ' for both null and failure.
                        Try
                            If myReader.Item("VesselBlockCoefficient") Is DBNull.Value Then
                                _BlockCoefficient = 0.8095
                            Else
                                _BlockCoefficient = myReader.Item("VesselBlockCoefficient")
                            End If
                        Catch ex As Exception
                            _BlockCoefficient = 0.8095
                        End Try

                        Try
                            ' True for a null or unreadable flag.
                            If myReader.Item("IsSynchronized") Is DBNull.Value Then
                                _IsSynchronized = True
                            Else
                                _IsSynchronized = myReader.Item("IsSynchronized")
                            End If
                        Catch ex As Exception
                            _IsSynchronized = True
                        End Try

                        ' One shared Try for all ten economizer settings.
                        Try
                            If myReader.Item("IsEconomizer") Is DBNull.Value Then
                                _IsEconomizer = False
                            Else
                                _IsEconomizer = myReader.Item("IsEconomizer")
                            End If

                            If myReader.Item("EconomizerDataSource") Is DBNull.Value Then
                                _EconomizerDataSource = "CSV data file"
                            Else
                                _EconomizerDataSource = myReader.Item("EconomizerDataSource").ToString
                            End If

                            If myReader.Item("EconomizerSeparatorSludges") Is DBNull.Value Then
                                _EconomizerSeparatorSludges = 0
                            Else
                                _EconomizerSeparatorSludges = myReader.Item("EconomizerSeparatorSludges")
                            End If

                            If myReader.Item("EconomizerFuelConsumptionRound") Is DBNull.Value Then
                                _EconomizerFuelConsumptionRound = 1
                            Else
                                _EconomizerFuelConsumptionRound = myReader.Item("EconomizerFuelConsumptionRound")
                            End If

                            If myReader.Item("EconomizerPowerConsumptionRound") Is DBNull.Value Then
                                _EconomizerPowerConsumptionRound = 1
                            Else
                                _EconomizerPowerConsumptionRound = myReader.Item("EconomizerPowerConsumptionRound")
                            End If

                            If myReader.Item("EconomizerTimeDecimalRound") Is DBNull.Value Then
                                _EconomizerTimeDecimalRound = 2
                            Else
                                _EconomizerTimeDecimalRound = myReader.Item("EconomizerTimeDecimalRound")
                            End If

                            If myReader.Item("EconomizerMEFuelDefault") Is DBNull.Value Then
                                _EconomizerMEFuelDefault = ""
                            Else
                                ' Assigned through the property; the setter only stores, so this
                                ' matches the field assignments around it.
                                EconomizerMEFuelDefault = myReader.Item("EconomizerMEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerAEFuelDefault") Is DBNull.Value Then
                                _EconomizerAEFuelDefault = ""
                            Else
                                _EconomizerAEFuelDefault = myReader.Item("EconomizerAEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerBoilerFuelDefault") Is DBNull.Value Then
                                _EconomizerBoilerFuelDefault = ""
                            Else
                                _EconomizerBoilerFuelDefault = myReader.Item("EconomizerBoilerFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerIncineratorFuelDefault") Is DBNull.Value Then
                                _EconomizerIncineratorFuelDefault = ""
                            Else
                                _EconomizerIncineratorFuelDefault = myReader.Item("EconomizerIncineratorFuelDefault").ToString
                            End If

                        Catch ex As Exception
                            _IsEconomizer = False
                            _EconomizerDataSource = "CSV data file"
                            _EconomizerSeparatorSludges = 0
                            _EconomizerFuelConsumptionRound = 1
                            _EconomizerPowerConsumptionRound = 1
                            _EconomizerTimeDecimalRound = 2
                            _EconomizerMEFuelDefault = ""
                            _EconomizerAEFuelDefault = ""
                            _EconomizerBoilerFuelDefault = ""
                            _EconomizerIncineratorFuelDefault = ""
                        End Try

                        ' ValidityEditDate comes from the vessel's own database and must precede
                        ' MinEditDate, which is derived from it.
                        _ValidityEditDate = FindValidityEditDate()
                        _MinEditDate = FindMinEditDate()

                        _ValidVessel = True
                    End If
                    ' The reader is closed before its connection, and both before the collections
                    ' are replaced.
                    myReader.Close()
                    myConnection.Close()

                    ' Replaced even when no row matched, then over the connection string of the
                    ' previous load.
                    VesselFuels = New clsFuels(_DatabaseConnectionString)
                    VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                    VesselOils = New clsOils(_DatabaseConnectionString)
                    VesselCargoes = New clsCargoes(_DatabaseConnectionString)
                    VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)

                Catch ex As Exception
                    ' The exception is shown and swallowed; the caller gets no signal other than
                    ' the message box.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Reset for a missing vessels connection string; same defaults and new GUID as in
                ' the first constructor.
                _ItemStamp = Guid.NewGuid.ToString
                _VesselNo = ""
                _VesselName = ""
                _VesselPrefix = ""
                _VesselIMONo = ""
                _VesselFlag = ""
                _VesselOwner = ""
                _VATExemptionNo = ""
                _ValidVessel = False
                ' Emptied before the engine devices and VesselStatus are rebuilt below.
                _DatabaseConnectionString = ""
                _VesselDatabase = ""
                _VesselMailAddress = ""
                _VoyagerMailAddress = ""
                _VoyagerMailLogin = ""
                _VoyagerMailPassword = ""
                _VoyagerPOP3Server = ""
                _VoyagerSMTPServer = ""
                _IsSynchronized = True
                _SynchronizationType = "FTP"
                _IsEconomizer = False
                _EconomizerDataSource = "CSV data file"
                _EconomizerSeparatorSludges = 0
                _EconomizerFuelConsumptionRound = 1
                _EconomizerPowerConsumptionRound = 1
                _EconomizerTimeDecimalRound = 2
                _EconomizerMEFuelDefault = ""
                _EconomizerAEFuelDefault = ""
                _EconomizerBoilerFuelDefault = ""
                _EconomizerIncineratorFuelDefault = ""
                _ValidityEditDate = Today()
                _MinEditDate = FindMinEditDate()
                _PortOfRegistry = ""
                _IceClass = ""
                _BlockCoefficient = 0.8095
                _GrossTonnage = ""
                _MRVVesselEmptyWeight = 0
                _MRVDWT = 17356
                _MRVPassengers = 12
                _VesselMaxSpeed = 16
                _EEDIEVI = ""
                _VesselOwnerAddress = ""
                _VesselCompany = ""
                _VesselCompanyAddress = ""
                _MRVContactItemStamp = ""
                _MRVContactCard = ""
                _MRVAllocationMethod = "Mass method"
                _MRVPassengerWeight = 0.1
                _MRVCarWeight = 1.5
                _MRVBusWeight = 15
                _MRVCaravanSWeight = 1
                _MRVCaravanMWeight = 2
                _MRVCaravanLWeight = 2.5
                _MRVMobileHomeWeight = 3.5
                _MRVMotorcycleWeight = 0.2

                VesselFuels.FuelsCollection.Clear()
                VesselOils.OilsCollection.Clear()
                VesselCargoes.CargoesCollection.Clear()
                VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
                ' Refilled with the eight default paths in the fixed order, so entry 0 exists
                ' afterwards.
                VesselPaths.VesselPathCollection.Clear()

                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
            End If
        Else
            ' Reset for an empty name, identical to the branch above.
            _ItemStamp = Guid.NewGuid.ToString
            _VesselNo = ""
            _VesselName = ""
            _VesselPrefix = ""
            _VesselIMONo = ""
            _VesselFlag = ""
            _VesselOwner = ""
            _VATExemptionNo = ""
            _ValidVessel = False
            _DatabaseConnectionString = ""
            _VesselDatabase = ""
            _VesselMailAddress = ""
            _VoyagerMailAddress = ""
            _VoyagerMailLogin = ""
            _VoyagerMailPassword = ""
            _VoyagerPOP3Server = ""
            _VoyagerSMTPServer = ""
            _IsSynchronized = True
            _SynchronizationType = "FTP"
            _IsEconomizer = False
            _EconomizerDataSource = "CSV data file"
            _EconomizerSeparatorSludges = 0
            _EconomizerFuelConsumptionRound = 1
            _EconomizerPowerConsumptionRound = 1
            _EconomizerTimeDecimalRound = 2
            _EconomizerMEFuelDefault = ""
            _EconomizerAEFuelDefault = ""
            _EconomizerBoilerFuelDefault = ""
            _EconomizerIncineratorFuelDefault = ""
            _ValidityEditDate = Today()
            _MinEditDate = FindMinEditDate()
            _PortOfRegistry = ""
            _IceClass = ""
            _BlockCoefficient = 0.8095
            _GrossTonnage = ""
            _MRVVesselEmptyWeight = 0
            _MRVDWT = 17356
            _MRVPassengers = 12
            _VesselMaxSpeed = 16
            _EEDIEVI = ""
            _VesselOwnerAddress = ""
            _VesselCompany = ""
            _VesselCompanyAddress = ""
            _MRVContactItemStamp = ""
            _MRVContactCard = ""
            _MRVAllocationMethod = "Mass method"
            _MRVPassengerWeight = 0.1
            _MRVCarWeight = 1.5
            _MRVBusWeight = 15
            _MRVCaravanSWeight = 1
            _MRVCaravanMWeight = 2
            _MRVCaravanLWeight = 2.5
            _MRVMobileHomeWeight = 3.5
            _MRVMotorcycleWeight = 0.2

            VesselFuels.FuelsCollection.Clear()
            VesselOils.OilsCollection.Clear()
            VesselCargoes.CargoesCollection.Clear()
            VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
            VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
            VesselPaths.VesselPathCollection.Clear()

            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
        End If
    End Sub

    ''' <summary>
    ''' Reloads this instance from the first Vessels row holding the given IMO number, taking stamp
    ''' and name from that row. When several rows hold the same number, the row SQL Server returns
    ''' first is used. An empty number or a missing vessels connection string leads to the blank
    ''' reset used by the other loaders.
    ''' </summary>
    Sub LoadByIMONumber(ByVal IMONumber As String)
        If IMONumber <> "" Then
            ' Stored before the query, and the query below reads it from the field.
            _VesselIMONo = IMONumber
            ' Without a vessels connection string, the number just set is discarded by the reset
            ' below.
            If VesselsConnectionString <> "" Then
                Dim sqlConnection As String = VesselsConnectionString
                Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

                ' The same column UpdateNew checks before inserting.
                Dim sqlStatement As String = "SELECT * FROM Vessels WHERE VesselIMONo=@VesselIMONo"
                Dim myCommand As New SqlCommand(sqlStatement, myConnection)
                ' _VesselIMONo equals the argument at this point.
                myCommand.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)

                Try
                    ' A failure while opening leaves every field as it was, except the IMO number
                    ' set above.
                    myConnection.Open()
                    Dim myReader As SqlDataReader
                    myReader = myCommand.ExecuteReader()

                    If myReader.Read() Then
                        ' The stamp of the matched row becomes this object's key for later
                        ' UpdateEdit and UpdateDelete calls.
                        If myReader.Item("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = myReader.Item("ItemStamp").ToString
                        End If

                        ' Overwritten with the stored text of the matched row.
                        If myReader.Item("VesselIMONo") Is DBNull.Value Then
                            _VesselIMONo = ""
                        Else
                            _VesselIMONo = myReader.Item("VesselIMONo").ToString
                        End If

                        If myReader.Item("VesselNo") Is DBNull.Value Then
                            _VesselNo = ""
                        Else
                            _VesselNo = myReader.Item("VesselNo").ToString
                        End If

                        ' The vessel name is taken from the row, so after this load both name and
                        ' stamp describe the found vessel.
                        If myReader.Item("VesselName") Is DBNull.Value Then
                            _VesselName = ""
                        Else
                            _VesselName = myReader.Item("VesselName").ToString
                        End If

                        ' Prefix for the VesselStatus rebuilt after the reader closes.
                        If myReader.Item("VesselPrefix") Is DBNull.Value Then
                            _VesselPrefix = ""
                        Else
                            _VesselPrefix = myReader.Item("VesselPrefix").ToString
                        End If

                        If myReader.Item("VesselFlag") Is DBNull.Value Then
                            _VesselFlag = ""
                        Else
                            _VesselFlag = myReader.Item("VesselFlag").ToString
                        End If

                        If myReader.Item("VesselOwner") Is DBNull.Value Then
                            _VesselOwner = ""
                        Else
                            _VesselOwner = myReader.Item("VesselOwner").ToString
                        End If

                        If myReader.Item("VATExemptionNo") Is DBNull.Value Then
                            _VATExemptionNo = ""
                        Else
                            _VATExemptionNo = myReader.Item("VATExemptionNo").ToString
                        End If

                        ' Read before GetAddressCard, FindValidityEditDate and the collection
                        ' rebuild, which depend on it.
                        If myReader.Item("ConnectionString") Is DBNull.Value Then
                            _DatabaseConnectionString = ""
                        Else
                            _DatabaseConnectionString = myReader.Item("ConnectionString").ToString
                        End If

                        If myReader.Item("VesselDatabase") Is DBNull.Value Then
                            _VesselDatabase = ""
                        Else
                            _VesselDatabase = myReader.Item("VesselDatabase").ToString
                        End If
                        ' Only a non-empty path string replaces the current path entries and
                        ' FTPServer.
                        If (Not myReader.Item("VesselPaths") Is DBNull.Value) Then
                            If myReader.Item("VesselPaths").ToString <> "" Then
                                LoadPathsCollection(myReader.Item("VesselPaths").ToString)
                                ' Appends to the server name as RegistryLoad read it, not to FTPServer, which
                                ' holds the path of an earlier load already; entry 0 must exist.
                                _FTPServer = _FTPServerName & "/" & VesselPaths.VesselPathCollection(0).Path
                            End If
                        End If

                        If myReader.Item("VesselMailAddress") Is DBNull.Value Then
                            _VesselMailAddress = ""
                        Else
                            _VesselMailAddress = myReader.Item("VesselMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailAddress") Is DBNull.Value Then
                            _VoyagerMailAddress = ""
                        Else
                            _VoyagerMailAddress = myReader.Item("VoyagerMailAddress").ToString
                        End If

                        If myReader.Item("VoyagerMailLogin") Is DBNull.Value Then
                            _VoyagerMailLogin = ""
                        Else
                            _VoyagerMailLogin = myReader.Item("VoyagerMailLogin").ToString
                        End If

                        If myReader.Item("VoyagerMailPassword") Is DBNull.Value Then
                            _VoyagerMailPassword = ""
                        Else
                            ' funUnCode on load, matched by funCode in UpdateNew and UpdateEdit.
                            _VoyagerMailPassword = funUnCode(myReader.Item("VoyagerMailPassword").ToString)
                        End If

                        If myReader.Item("VoyagerPOP3Server") Is DBNull.Value Then
                            _VoyagerPOP3Server = ""
                        Else
                            _VoyagerPOP3Server = myReader.Item("VoyagerPOP3Server").ToString
                        End If

                        If myReader.Item("VoyagerSMTPServer") Is DBNull.Value Then
                            _VoyagerSMTPServer = ""
                        Else
                            _VoyagerSMTPServer = myReader.Item("VoyagerSMTPServer").ToString
                        End If

                        ' Null falls back to FTP.
                        If myReader.Item("SynchronizationType") Is DBNull.Value Then
                            _SynchronizationType = "FTP"
                        Else
                            _SynchronizationType = myReader.Item("SynchronizationType").ToString
                        End If

                        ' First optional group; one failing column resets the registry, ownership
                        ' and MRV fields together.
                        Try
                            If myReader.Item("PortOfRegistry") Is DBNull.Value Then
                                _PortOfRegistry = ""
                            Else
                                _PortOfRegistry = myReader.Item("PortOfRegistry").ToString
                            End If

                            If myReader.Item("IceClass") Is DBNull.Value Then
                                _IceClass = ""
                            Else
                                _IceClass = myReader.Item("IceClass").ToString
                            End If

                            If myReader.Item("GrossTonnage") Is DBNull.Value Then
                                _GrossTonnage = ""
                            Else
                                _GrossTonnage = myReader.Item("GrossTonnage").ToString
                            End If

                            If myReader.Item("EEDIEVI") Is DBNull.Value Then
                                _EEDIEVI = ""
                            Else
                                _EEDIEVI = myReader.Item("EEDIEVI").ToString
                            End If

                            If myReader.Item("VesselOwnerAddress") Is DBNull.Value Then
                                _VesselOwnerAddress = ""
                            Else
                                _VesselOwnerAddress = myReader.Item("VesselOwnerAddress").ToString
                            End If

                            If myReader.Item("VesselCompany") Is DBNull.Value Then
                                _VesselCompany = ""
                            Else
                                _VesselCompany = myReader.Item("VesselCompany").ToString
                            End If

                            If myReader.Item("VesselCompanyAddress") Is DBNull.Value Then
                                _VesselCompanyAddress = ""
                            Else
                                _VesselCompanyAddress = myReader.Item("VesselCompanyAddress").ToString
                            End If

                            ' The contact stamp must be read before the card is built from it on
                            ' the next step.
                            If myReader.Item("MRVContactItemStamp") Is DBNull.Value Then
                                _MRVContactItemStamp = ""
                            Else
                                _MRVContactItemStamp = myReader.Item("MRVContactItemStamp").ToString
                            End If

                            ' Yields an empty card when the stamp or the vessel database string is
                            ' empty.
                            _MRVContactCard = GetAddressCard(_MRVContactItemStamp)

                            If myReader.Item("MRVAllocationMethod") Is DBNull.Value Then
                                _MRVAllocationMethod = "Mass method"
                            Else
                                _MRVAllocationMethod = myReader.Item("MRVAllocationMethod").ToString
                            End If

                            If myReader.Item("MRVPassengerWeight") Is DBNull.Value Then
                                _MRVPassengerWeight = 0.1
                            Else
                                _MRVPassengerWeight = myReader.Item("MRVPassengerWeight")
                            End If

                            If myReader.Item("MRVCarWeight") Is DBNull.Value Then
                                _MRVCarWeight = 1.5
                            Else
                                _MRVCarWeight = myReader.Item("MRVCarWeight")
                            End If

                            If myReader.Item("MRVBusWeight") Is DBNull.Value Then
                                _MRVBusWeight = 15
                            Else
                                _MRVBusWeight = myReader.Item("MRVBusWeight")
                            End If

                            If myReader.Item("MRVCaravanSWeight") Is DBNull.Value Then
                                _MRVCaravanSWeight = 1
                            Else
                                _MRVCaravanSWeight = myReader.Item("MRVCaravanSWeight")
                            End If

                            If myReader.Item("MRVCaravanMWeight") Is DBNull.Value Then
                                _MRVCaravanMWeight = 2
                            Else
                                _MRVCaravanMWeight = myReader.Item("MRVCaravanMWeight")
                            End If

                            If myReader.Item("MRVCaravanLWeight") Is DBNull.Value Then
                                _MRVCaravanLWeight = 2.5
                            Else
                                _MRVCaravanLWeight = myReader.Item("MRVCaravanLWeight")
                            End If

                            If myReader.Item("MRVMobileHomeWeight") Is DBNull.Value Then
                                _MRVMobileHomeWeight = 3.5
                            Else
                                _MRVMobileHomeWeight = myReader.Item("MRVMobileHomeWeight")
                            End If

                            If myReader.Item("MRVMotorcycleWeight") Is DBNull.Value Then
                                _MRVMotorcycleWeight = 0.2
                            Else
                                _MRVMotorcycleWeight = myReader.Item("MRVMotorcycleWeight")
                            End If
                        Catch ex As Exception
                            ' Whole-group fallback to the first constructor's values.
                            _PortOfRegistry = ""
                            _IceClass = ""
                            _GrossTonnage = ""
                            _EEDIEVI = ""
                            _VesselOwnerAddress = ""
                            _VesselCompany = ""
                            _VesselCompanyAddress = ""
                            _MRVContactItemStamp = ""
                            _MRVContactCard = ""
                            _MRVAllocationMethod = "Mass method"
                            _MRVPassengerWeight = 0.1
                            _MRVCarWeight = 1.5
                            _MRVBusWeight = 15
                            _MRVCaravanSWeight = 1
                            _MRVCaravanMWeight = 2
                            _MRVCaravanLWeight = 2.5
                            _MRVMobileHomeWeight = 3.5
                            _MRVMotorcycleWeight = 0.2
                        End Try

                        ' Own Try for the empty weight, 0 on null or failure.
                        Try
                            If myReader.Item("MRVVesselEmptyWeight") Is DBNull.Value Then
                                _MRVVesselEmptyWeight = 0
                            Else
                                _MRVVesselEmptyWeight = myReader.Item("MRVVesselEmptyWeight")
                            End If
                        Catch ex As Exception
                            _MRVVesselEmptyWeight = 0
                        End Try

                        ' Null gives 0; a missing or unconvertible column gives 17356 and 12 in
                        ' the Catch.
                        Try
                            If myReader.Item("MRVDWT") Is DBNull.Value Then
                                _MRVDWT = 0
                            Else
                                _MRVDWT = myReader.Item("MRVDWT")
                            End If

                            If myReader.Item("MRVPassengers") Is DBNull.Value Then
                                _MRVPassengers = 0
                            Else
                                _MRVPassengers = myReader.Item("MRVPassengers")
                            End If

                        Catch ex As Exception
                            _MRVDWT = 17356
                            _MRVPassengers = 12
                        End Try

                        Try
                            ' Speed: 16 on null or failure.
                            If myReader.Item("VesselMaxSpeed") Is DBNull.Value Then
                                _VesselMaxSpeed = 16
                            Else
                                _VesselMaxSpeed = myReader.Item("VesselMaxSpeed")
                            End If
                        Catch ex As Exception
                            _VesselMaxSpeed = 16
                        End Try

                        Try
                            ' Column VesselBlockCoefficient into _BlockCoefficient, 0.8095 on null
                            ' or failure.
                            If myReader.Item("VesselBlockCoefficient") Is DBNull.Value Then
                                _BlockCoefficient = 0.8095
                            Else
                                _BlockCoefficient = myReader.Item("VesselBlockCoefficient")
                            End If
                        Catch ex As Exception
                            _BlockCoefficient = 0.8095
                        End Try

                        Try
                            ' True on null or failure.
                            If myReader.Item("IsSynchronized") Is DBNull.Value Then
                                _IsSynchronized = True
                            Else
                                _IsSynchronized = myReader.Item("IsSynchronized")
                            End If
                        Catch ex As Exception
                            _IsSynchronized = True
                        End Try

                        ' One Try for the ten economizer settings; any failure resets all ten.
                        Try
                            If myReader.Item("IsEconomizer") Is DBNull.Value Then
                                _IsEconomizer = False
                            Else
                                _IsEconomizer = myReader.Item("IsEconomizer")
                            End If

                            If myReader.Item("EconomizerDataSource") Is DBNull.Value Then
                                _EconomizerDataSource = "CSV data file"
                            Else
                                _EconomizerDataSource = myReader.Item("EconomizerDataSource").ToString
                            End If

                            If myReader.Item("EconomizerSeparatorSludges") Is DBNull.Value Then
                                _EconomizerSeparatorSludges = 0
                            Else
                                _EconomizerSeparatorSludges = myReader.Item("EconomizerSeparatorSludges")
                            End If

                            If myReader.Item("EconomizerFuelConsumptionRound") Is DBNull.Value Then
                                _EconomizerFuelConsumptionRound = 1
                            Else
                                _EconomizerFuelConsumptionRound = myReader.Item("EconomizerFuelConsumptionRound")
                            End If

                            If myReader.Item("EconomizerPowerConsumptionRound") Is DBNull.Value Then
                                _EconomizerPowerConsumptionRound = 1
                            Else
                                _EconomizerPowerConsumptionRound = myReader.Item("EconomizerPowerConsumptionRound")
                            End If

                            If myReader.Item("EconomizerTimeDecimalRound") Is DBNull.Value Then
                                _EconomizerTimeDecimalRound = 2
                            Else
                                _EconomizerTimeDecimalRound = myReader.Item("EconomizerTimeDecimalRound")
                            End If

                            If myReader.Item("EconomizerMEFuelDefault") Is DBNull.Value Then
                                _EconomizerMEFuelDefault = ""
                            Else
                                ' Assigned through the property; same effect as a field
                                ' assignment, since the setter only stores.
                                EconomizerMEFuelDefault = myReader.Item("EconomizerMEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerAEFuelDefault") Is DBNull.Value Then
                                _EconomizerAEFuelDefault = ""
                            Else
                                _EconomizerAEFuelDefault = myReader.Item("EconomizerAEFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerBoilerFuelDefault") Is DBNull.Value Then
                                _EconomizerBoilerFuelDefault = ""
                            Else
                                _EconomizerBoilerFuelDefault = myReader.Item("EconomizerBoilerFuelDefault").ToString
                            End If

                            If myReader.Item("EconomizerIncineratorFuelDefault") Is DBNull.Value Then
                                _EconomizerIncineratorFuelDefault = ""
                            Else
                                _EconomizerIncineratorFuelDefault = myReader.Item("EconomizerIncineratorFuelDefault").ToString
                            End If

                        Catch ex As Exception
                            _IsEconomizer = False
                            _EconomizerDataSource = "CSV data file"
                            _EconomizerSeparatorSludges = 0
                            _EconomizerFuelConsumptionRound = 1
                            _EconomizerPowerConsumptionRound = 1
                            _EconomizerTimeDecimalRound = 2
                            _EconomizerMEFuelDefault = ""
                            _EconomizerAEFuelDefault = ""
                            _EconomizerBoilerFuelDefault = ""
                            _EconomizerIncineratorFuelDefault = ""
                        End Try

                        ' Both dates recomputed for the row just read.
                        _ValidityEditDate = FindValidityEditDate()
                        _MinEditDate = FindMinEditDate()

                        ' Set only after the whole row has been processed.
                        _ValidVessel = True
                    End If
                    myReader.Close()
                    myConnection.Close()

                    ' New collection objects over the row's connection string, or the previous one
                    ' when no row matched.
                    VesselFuels = New clsFuels(_DatabaseConnectionString)
                    VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                    VesselOils = New clsOils(_DatabaseConnectionString)
                    VesselCargoes = New clsCargoes(_DatabaseConnectionString)
                    VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)

                Catch ex As Exception
                    ' Shown and swallowed, like the other readers.
                    XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Reset for a missing vessels connection string, with a new GUID.
                _ItemStamp = Guid.NewGuid.ToString
                _VesselNo = ""
                _VesselName = ""
                _VesselPrefix = ""
                _VesselIMONo = ""
                _VesselFlag = ""
                _VesselOwner = ""
                _VATExemptionNo = ""
                _ValidVessel = False
                ' Emptied before the engine devices and VesselStatus are rebuilt below.
                _DatabaseConnectionString = ""
                _VesselDatabase = ""
                _VesselMailAddress = ""
                _VoyagerMailAddress = ""
                _VoyagerMailLogin = ""
                _VoyagerMailPassword = ""
                _VoyagerPOP3Server = ""
                _VoyagerSMTPServer = ""
                _IsSynchronized = True
                _SynchronizationType = "FTP"
                _IsEconomizer = False
                _EconomizerDataSource = "CSV data file"
                _EconomizerSeparatorSludges = 0
                _EconomizerFuelConsumptionRound = 1
                _EconomizerPowerConsumptionRound = 1
                _EconomizerTimeDecimalRound = 2
                _EconomizerMEFuelDefault = ""
                _EconomizerAEFuelDefault = ""
                _EconomizerBoilerFuelDefault = ""
                _EconomizerIncineratorFuelDefault = ""
                _ValidityEditDate = Today()
                _MinEditDate = FindMinEditDate()
                _PortOfRegistry = ""
                _IceClass = ""
                _BlockCoefficient = 0.8095
                _GrossTonnage = ""
                _MRVVesselEmptyWeight = 0
                _MRVDWT = 17356
                _MRVPassengers = 12
                _VesselMaxSpeed = 16
                _EEDIEVI = ""
                _VesselOwnerAddress = ""
                _VesselCompany = ""
                _VesselCompanyAddress = ""
                _MRVContactItemStamp = ""
                _MRVContactCard = ""
                _MRVAllocationMethod = "Mass method"
                _MRVPassengerWeight = 0.1
                _MRVCarWeight = 1.5
                _MRVBusWeight = 15
                _MRVCaravanSWeight = 1
                _MRVCaravanMWeight = 2
                _MRVCaravanLWeight = 2.5
                _MRVMobileHomeWeight = 3.5
                _MRVMotorcycleWeight = 0.2

                ' Fuels, oils and cargoes are cleared in place, so these objects must already
                ' exist from a constructor or an earlier load.
                VesselFuels.FuelsCollection.Clear()
                VesselOils.OilsCollection.Clear()
                VesselCargoes.CargoesCollection.Clear()
                VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
                VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
                ' Cleared and refilled with the eight defaults, restoring entry 0.
                VesselPaths.VesselPathCollection.Clear()

                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
                VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
            End If
        Else
            ' Reset for an empty IMO number, identical to the branch above.
            _ItemStamp = Guid.NewGuid.ToString
            _VesselNo = ""
            _VesselName = ""
            _VesselPrefix = ""
            _VesselIMONo = ""
            _VesselFlag = ""
            _VesselOwner = ""
            _VATExemptionNo = ""
            _ValidVessel = False
            _DatabaseConnectionString = ""
            _VesselDatabase = ""
            _VesselMailAddress = ""
            _VoyagerMailAddress = ""
            _VoyagerMailLogin = ""
            _VoyagerMailPassword = ""
            _VoyagerPOP3Server = ""
            _VoyagerSMTPServer = ""
            _IsSynchronized = True
            _SynchronizationType = "FTP"
            _IsEconomizer = False
            _EconomizerDataSource = "CSV data file"
            _EconomizerSeparatorSludges = 0
            _EconomizerFuelConsumptionRound = 1
            _EconomizerPowerConsumptionRound = 1
            _EconomizerTimeDecimalRound = 2
            _EconomizerMEFuelDefault = ""
            _EconomizerAEFuelDefault = ""
            _EconomizerBoilerFuelDefault = ""
            _EconomizerIncineratorFuelDefault = ""
            _ValidityEditDate = Today()
            _MinEditDate = FindMinEditDate()
            _PortOfRegistry = ""
            _IceClass = ""
            _BlockCoefficient = 0.8095
            _GrossTonnage = ""
            _MRVVesselEmptyWeight = 0
            _MRVDWT = 17356
            _MRVPassengers = 12
            _VesselMaxSpeed = 16
            _EEDIEVI = ""
            _VesselOwnerAddress = ""
            _VesselCompany = ""
            _VesselCompanyAddress = ""
            _MRVContactItemStamp = ""
            _MRVContactCard = ""
            _MRVAllocationMethod = "Mass method"
            _MRVPassengerWeight = 0.1
            _MRVCarWeight = 1.5
            _MRVBusWeight = 15
            _MRVCaravanSWeight = 1
            _MRVCaravanMWeight = 2
            _MRVCaravanLWeight = 2.5
            _MRVMobileHomeWeight = 3.5
            _MRVMotorcycleWeight = 0.2

            VesselFuels.FuelsCollection.Clear()
            VesselOils.OilsCollection.Clear()
            VesselCargoes.CargoesCollection.Clear()
            VesselEngineDevices = New clsEngineDevices(_DatabaseConnectionString)
            VesselStatus = New clsStatusVessel(_VesselPrefix, _DatabaseConnectionString)
            VesselPaths.VesselPathCollection.Clear()

            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "NetworkRoot"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Help"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Documents"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Export"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Import"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Temp"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current fields as a new Vessels row unless a row with the same IMO number
    ''' exists. Returns the INSERT's row count, 1 for the single row, or -1 when the IMO number is
    ''' taken and -4 without a vessels connection string. After a caught exception the message is
    ''' shown and the function ends without a Return, so it yields 0, the Integer default.
    ''' </summary>
    Function UpdateNew(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        ' An empty vessels connection string skips all database work and returns -4 below.
        If VesselsConnectionString <> "" Then
            Dim sqlConnection As String = VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' Duplicates are detected by IMO number, not by stamp. An object with a fresh GUID
            ' still gets -1 when its IMO number is stored, and an empty number matches rows stored
            ' with an empty one.
            Dim sqlStatement As String = "SELECT * FROM Vessels WHERE VesselIMONo=@VesselIMONo"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            myCommand.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)

            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                ' No row with this IMO number: proceed to the insert.
                If Not myReader.Read() Then
                    ' The reader must be closed before another command runs on the same
                    ' connection; without Multiple Active Result Sets a SqlConnection allows only
                    ' one open reader.
                    myReader.Close()
                    ' Packs the path collection into the single string stored in the VesselPaths
                    ' column.
                    Dim NewPathsString As String = UpdatePathsCollection()

                    ' The INSERT names no columns, so the Vessels table must have exactly these 51
                    ' columns in this order; otherwise the insert fails or values land in other
                    ' columns.
                    sqlStatement = "INSERT INTO Vessels VALUES (@ItemStamp, @VesselNo, @VesselName, @VesselPrefix, @VesselIMONo, @VesselFlag, @VesselOwner, @VATExemptionNo, @ConnectionString, @VesselDatabase, @VesselPaths, @VesselMailAddress, @VoyagerMailAddress, @VoyagerMailLogin, @VoyagerMailPassword, @VoyagerPOP3Server, @VoyagerSMTPServer, @SynchronizationType, @PortOfRegistry, @IceClass, @GrossTonnage, @EEDIEVI, @VesselOwnerAddress, @VesselCompany, @VesselCompanyAddress, @MRVContactItemStamp, @MRVAllocationMethod, @MRVPassengerWeight, @MRVCarWeight, @MRVBusWeight, @MRVCaravanSWeight, @MRVCaravanMWeight, @MRVCaravanLWeight, @MRVMobileHomeWeight, @MRVMotorcycleWeight, @MRVVesselEmptyWeight, @MRVDWT, @MRVPassengers, @IsSynchronized, @IsEconomizer, @EconomizerDataSource, @EconomizerSeparatorSludges, @EconomizerFuelConsumptionRound, @EconomizerPowerConsumptionRound, @EconomizerTimeDecimalRound, @EconomizerMEFuelDefault, @EconomizerAEFuelDefault, @EconomizerBoilerFuelDefault, @EconomizerIncineratorFuelDefault, @VesselMaxSpeed, @VesselBlockCoefficient)"
                    myCommand = New SqlCommand(sqlStatement, myConnection)

                    ' Parameters are bound by name, so their order here does not matter;
                    ' AddWithValue infers each SQL type from the .NET value.
                    myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCommand.Parameters.AddWithValue("@VesselNo", _VesselNo)
                    myCommand.Parameters.AddWithValue("@VesselName", _VesselName)
                    myCommand.Parameters.AddWithValue("@VesselPrefix", _VesselPrefix)
                    myCommand.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)
                    myCommand.Parameters.AddWithValue("@VesselFlag", _VesselFlag)
                    myCommand.Parameters.AddWithValue("@VesselOwner", _VesselOwner)
                    myCommand.Parameters.AddWithValue("@VATExemptionNo", _VATExemptionNo)
                    myCommand.Parameters.AddWithValue("@ConnectionString", _DatabaseConnectionString)
                    myCommand.Parameters.AddWithValue("@VesselDatabase", _VesselDatabase)
                    myCommand.Parameters.AddWithValue("@VesselPaths", NewPathsString)
                    myCommand.Parameters.AddWithValue("@VesselMailAddress", _VesselMailAddress)
                    myCommand.Parameters.AddWithValue("@VoyagerMailAddress", _VoyagerMailAddress)
                    myCommand.Parameters.AddWithValue("@VoyagerMailLogin", _VoyagerMailLogin)
                    ' funCode is the write-side counterpart of the funUnCode applied when loading.
                    myCommand.Parameters.AddWithValue("@VoyagerMailPassword", funCode(_VoyagerMailPassword))
                    myCommand.Parameters.AddWithValue("@VoyagerPOP3Server", _VoyagerPOP3Server)
                    myCommand.Parameters.AddWithValue("@VoyagerSMTPServer", _VoyagerSMTPServer)
                    myCommand.Parameters.AddWithValue("@SynchronizationType", _SynchronizationType)
                    myCommand.Parameters.AddWithValue("@PortOfRegistry", _PortOfRegistry)
                    myCommand.Parameters.AddWithValue("@IceClass", _IceClass)
                    myCommand.Parameters.AddWithValue("@GrossTonnage", _GrossTonnage)
                    myCommand.Parameters.AddWithValue("@EEDIEVI", _EEDIEVI)
                    myCommand.Parameters.AddWithValue("@VesselOwnerAddress", _VesselOwnerAddress)
                    myCommand.Parameters.AddWithValue("@VesselCompany", _VesselCompany)
                    myCommand.Parameters.AddWithValue("@VesselCompanyAddress", _VesselCompanyAddress)
                    myCommand.Parameters.AddWithValue("@MRVContactItemStamp", _MRVContactItemStamp)
                    myCommand.Parameters.AddWithValue("@MRVAllocationMethod", _MRVAllocationMethod)
                    myCommand.Parameters.AddWithValue("@MRVPassengerWeight", _MRVPassengerWeight)
                    myCommand.Parameters.AddWithValue("@MRVCarWeight", _MRVCarWeight)
                    myCommand.Parameters.AddWithValue("@MRVBusWeight", _MRVBusWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanSWeight", _MRVCaravanSWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanMWeight", _MRVCaravanMWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanLWeight", _MRVCaravanLWeight)
                    myCommand.Parameters.AddWithValue("@MRVMobileHomeWeight", _MRVMobileHomeWeight)
                    myCommand.Parameters.AddWithValue("@MRVMotorcycleWeight", _MRVMotorcycleWeight)
                    myCommand.Parameters.AddWithValue("@MRVVesselEmptyWeight", _MRVVesselEmptyWeight)
                    myCommand.Parameters.AddWithValue("@MRVDWT", _MRVDWT)
                    myCommand.Parameters.AddWithValue("@MRVPassengers", _MRVPassengers)
                    ' The two Booleans are sent as Boolean values, which the readers read back
                    ' through the same conversion to Boolean.
                    myCommand.Parameters.AddWithValue("@IsSynchronized", _IsSynchronized)
                    myCommand.Parameters.AddWithValue("@IsEconomizer", _IsEconomizer)
                    myCommand.Parameters.AddWithValue("@EconomizerDataSource", _EconomizerDataSource)
                    myCommand.Parameters.AddWithValue("@EconomizerSeparatorSludges", _EconomizerSeparatorSludges)
                    myCommand.Parameters.AddWithValue("@EconomizerFuelConsumptionRound", _EconomizerFuelConsumptionRound)
                    myCommand.Parameters.AddWithValue("@EconomizerPowerConsumptionRound", _EconomizerPowerConsumptionRound)
                    myCommand.Parameters.AddWithValue("@EconomizerTimeDecimalRound", _EconomizerTimeDecimalRound)
                    myCommand.Parameters.AddWithValue("@EconomizerMEFuelDefault", _EconomizerMEFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerAEFuelDefault", _EconomizerAEFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerBoilerFuelDefault", _EconomizerBoilerFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerIncineratorFuelDefault", _EconomizerIncineratorFuelDefault)
                    myCommand.Parameters.AddWithValue("@VesselMaxSpeed", _VesselMaxSpeed)
                    ' The field _BlockCoefficient fills the last position, the
                    ' VesselBlockCoefficient column.
                    myCommand.Parameters.AddWithValue("@VesselBlockCoefficient", _BlockCoefficient)

                    ' returns the number of rows affected
                    Dim rowcount As Integer = myCommand.ExecuteNonQuery
                    myConnection.Close()
                    ' VesselStatus receives the current prefix as DBOwner and then runs its own
                    ' UpdateEdit. It must exist, which holds after the first constructor or a
                    ' completed read.
                    VesselStatus.DBOwner = _VesselPrefix
                    VesselStatus.UpdateEdit()
                    ' The row count from ExecuteNonQuery, 1 when the single row was inserted.
                    Return rowcount
                Else
                    myReader.Close()
                    myConnection.Close()
                    ' -1: the IMO number is already stored; nothing is inserted and VesselStatus
                    ' is not touched.
                    Return -1
                End If
            Catch ex As Exception
                ' Shown and swallowed, so the caller sees 0 rather than an exception.
                XtraMessageBox.Show(ex.Message.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4: no vessels connection string.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Rewrites every column of the row whose ItemStamp matches this object, after checking that
    ''' the row exists. Returns the UPDATE's row count, -2 when no row has the stamp, and -4 without
    ''' a vessels connection string. After a caught exception the function falls off its end and
    ''' yields 0.
    ''' </summary>
    Function UpdateEdit(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If VesselsConnectionString <> "" Then
            Dim sqlConnection As String = VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' Existence is checked by stamp, so the object must hold the stamp of a stored row,
            ' from a loader or a previous UpdateNew.
            Dim sqlStatement As String = "SELECT * FROM Vessels WHERE ItemStamp=@ItemStamp"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                ' Row found; the reader is closed before the UPDATE runs on the same connection.
                If myReader.Read() Then
                    myReader.Close()
                    ' The current path entries are packed exactly as for an insert.
                    Dim NewPathsString As String = UpdatePathsCollection()

                    ' All columns except ItemStamp are set from the fields, VesselIMONo included,
                    ' whatever values they hold.
                    sqlStatement = "UPDATE Vessels SET VesselNo=@VesselNo, VesselName=@VesselName, VesselPrefix=@VesselPrefix, VesselIMONo=@VesselIMONo, VesselFlag=@VesselFlag, VesselOwner=@VesselOwner, VATExemptionNo=@VATExemptionNo, ConnectionString=@ConnectionString, VesselDatabase=@VesselDatabase, VesselPaths=@VesselPaths, VesselMailAddress=@VesselMailAddress, VoyagerMailAddress=@VoyagerMailAddress, VoyagerMailLogin=@VoyagerMailLogin, VoyagerMailPassword=@VoyagerMailPassword, VoyagerPOP3Server=@VoyagerPOP3Server, VoyagerSMTPServer=@VoyagerSMTPServer, SynchronizationType=@SynchronizationType, PortOfRegistry=@PortOfRegistry, IceClass=@IceClass, GrossTonnage=@GrossTonnage, EEDIEVI=@EEDIEVI, VesselOwnerAddress=@VesselOwnerAddress, VesselCompany=@VesselCompany, VesselCompanyAddress=@VesselCompanyAddress, MRVContactItemStamp=@MRVContactItemStamp, MRVAllocationMethod=@MRVAllocationMethod, MRVPassengerWeight=@MRVPassengerWeight, MRVCarWeight=@MRVCarWeight, MRVBusWeight=@MRVBusWeight, MRVCaravanSWeight=@MRVCaravanSWeight, MRVCaravanMWeight=@MRVCaravanMWeight, MRVCaravanLWeight=@MRVCaravanLWeight, MRVMobileHomeWeight=@MRVMobileHomeWeight, MRVMotorcycleWeight=@MRVMotorcycleWeight, MRVVesselEmptyWeight=@MRVVesselEmptyWeight, MRVDWT=@MRVDWT, MRVPassengers=@MRVPassengers, IsSynchronized=@IsSynchronized, IsEconomizer=@IsEconomizer, EconomizerDataSource=@EconomizerDataSource, EconomizerSeparatorSludges=@EconomizerSeparatorSludges, EconomizerFuelConsumptionRound=@EconomizerFuelConsumptionRound, EconomizerPowerConsumptionRound=@EconomizerPowerConsumptionRound, EconomizerTimeDecimalRound=@EconomizerTimeDecimalRound, EconomizerMEFuelDefault=@EconomizerMEFuelDefault, EconomizerAEFuelDefault=@EconomizerAEFuelDefault, EconomizerBoilerFuelDefault=@EconomizerBoilerFuelDefault, EconomizerIncineratorFuelDefault=@EconomizerIncineratorFuelDefault, VesselMaxSpeed=@VesselMaxSpeed, VesselBlockCoefficient=@VesselBlockCoefficient WHERE ItemStamp=@ItemStamp"
                    myCommand = New SqlCommand(sqlStatement, myConnection)

                    ' @ItemStamp serves only the WHERE clause.
                    myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    myCommand.Parameters.AddWithValue("@VesselNo", _VesselNo)
                    myCommand.Parameters.AddWithValue("@VesselName", _VesselName)
                    myCommand.Parameters.AddWithValue("@VesselPrefix", _VesselPrefix)
                    myCommand.Parameters.AddWithValue("@VesselIMONo", _VesselIMONo)
                    myCommand.Parameters.AddWithValue("@VesselFlag", _VesselFlag)
                    myCommand.Parameters.AddWithValue("@VesselOwner", _VesselOwner)
                    myCommand.Parameters.AddWithValue("@VATExemptionNo", _VATExemptionNo)
                    myCommand.Parameters.AddWithValue("@ConnectionString", _DatabaseConnectionString)
                    myCommand.Parameters.AddWithValue("@VesselDatabase", _VesselDatabase)
                    myCommand.Parameters.AddWithValue("@VesselPaths", NewPathsString)
                    myCommand.Parameters.AddWithValue("@VesselMailAddress", _VesselMailAddress)
                    myCommand.Parameters.AddWithValue("@VoyagerMailAddress", _VoyagerMailAddress)
                    myCommand.Parameters.AddWithValue("@VoyagerMailLogin", _VoyagerMailLogin)
                    ' Password written through funCode, as in UpdateNew.
                    myCommand.Parameters.AddWithValue("@VoyagerMailPassword", funCode(_VoyagerMailPassword))
                    myCommand.Parameters.AddWithValue("@VoyagerPOP3Server", _VoyagerPOP3Server)
                    myCommand.Parameters.AddWithValue("@VoyagerSMTPServer", _VoyagerSMTPServer)
                    myCommand.Parameters.AddWithValue("@SynchronizationType", _SynchronizationType)
                    myCommand.Parameters.AddWithValue("@PortOfRegistry", _PortOfRegistry)
                    myCommand.Parameters.AddWithValue("@IceClass", _IceClass)
                    myCommand.Parameters.AddWithValue("@GrossTonnage", _GrossTonnage)
                    myCommand.Parameters.AddWithValue("@EEDIEVI", _EEDIEVI)
                    myCommand.Parameters.AddWithValue("@VesselOwnerAddress", _VesselOwnerAddress)
                    myCommand.Parameters.AddWithValue("@VesselCompany", _VesselCompany)
                    myCommand.Parameters.AddWithValue("@VesselCompanyAddress", _VesselCompanyAddress)
                    myCommand.Parameters.AddWithValue("@MRVContactItemStamp", _MRVContactItemStamp)
                    myCommand.Parameters.AddWithValue("@MRVAllocationMethod", _MRVAllocationMethod)
                    myCommand.Parameters.AddWithValue("@MRVPassengerWeight", _MRVPassengerWeight)
                    myCommand.Parameters.AddWithValue("@MRVCarWeight", _MRVCarWeight)
                    myCommand.Parameters.AddWithValue("@MRVBusWeight", _MRVBusWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanSWeight", _MRVCaravanSWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanMWeight", _MRVCaravanMWeight)
                    myCommand.Parameters.AddWithValue("@MRVCaravanLWeight", _MRVCaravanLWeight)
                    myCommand.Parameters.AddWithValue("@MRVMobileHomeWeight", _MRVMobileHomeWeight)
                    myCommand.Parameters.AddWithValue("@MRVMotorcycleWeight", _MRVMotorcycleWeight)
                    myCommand.Parameters.AddWithValue("@MRVVesselEmptyWeight", _MRVVesselEmptyWeight)
                    myCommand.Parameters.AddWithValue("@MRVDWT", _MRVDWT)
                    myCommand.Parameters.AddWithValue("@MRVPassengers", _MRVPassengers)
                    myCommand.Parameters.AddWithValue("@IsSynchronized", _IsSynchronized)
                    myCommand.Parameters.AddWithValue("@IsEconomizer", _IsEconomizer)
                    myCommand.Parameters.AddWithValue("@EconomizerDataSource", _EconomizerDataSource)
                    myCommand.Parameters.AddWithValue("@EconomizerSeparatorSludges", _EconomizerSeparatorSludges)
                    myCommand.Parameters.AddWithValue("@EconomizerFuelConsumptionRound", _EconomizerFuelConsumptionRound)
                    myCommand.Parameters.AddWithValue("@EconomizerPowerConsumptionRound", _EconomizerPowerConsumptionRound)
                    myCommand.Parameters.AddWithValue("@EconomizerTimeDecimalRound", _EconomizerTimeDecimalRound)
                    myCommand.Parameters.AddWithValue("@EconomizerMEFuelDefault", _EconomizerMEFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerAEFuelDefault", _EconomizerAEFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerBoilerFuelDefault", _EconomizerBoilerFuelDefault)
                    myCommand.Parameters.AddWithValue("@EconomizerIncineratorFuelDefault", _EconomizerIncineratorFuelDefault)
                    myCommand.Parameters.AddWithValue("@VesselMaxSpeed", _VesselMaxSpeed)
                    myCommand.Parameters.AddWithValue("@VesselBlockCoefficient", _BlockCoefficient)

                    ' returns the number of rows affected
                    Dim rowcount As Integer = myCommand.ExecuteNonQuery
                    ' The connection is closed before VesselStatus is updated.
                    myConnection.Close()
                    ' DBOwner follows the prefix as it is now, which an edit may have changed.
                    VesselStatus.DBOwner = _VesselPrefix

                    ' VesselStatus must exist here, as in UpdateNew.
                    VesselStatus.UpdateEdit()
                    Return rowcount
                Else
                    myReader.Close()
                    myConnection.Close()
                    ' -2: no row carries this stamp, so nothing was updated.
                    Return -2
                End If
            Catch ex As Exception
                ' Shown and swallowed; the function returns 0 to the caller.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4: no vessels connection string.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Deletes the row whose ItemStamp matches this object. Returns the DELETE's row count, -3 when
    ''' no row has the stamp, -4 without a vessels connection string, and 0 after a caught
    ''' exception. The object's fields and collections are left as they were, and VesselStatus is
    ''' not updated.
    ''' </summary>
    Function UpdateDelete(Optional ByVal IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer
        If VesselsConnectionString <> "" Then
            Dim sqlConnection As String = VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' The existence check uses the stamp, like UpdateEdit.
            Dim sqlStatement As String = "SELECT * FROM Vessels WHERE ItemStamp=@ItemStamp"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            myCommand.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                ' The reader is closed before the DELETE runs on the same connection.
                If myReader.Read() Then
                    myReader.Close()

                    ' DELETE without FROM is valid syntax in SQL Server.
                    sqlStatement = "DELETE Vessels WHERE ItemStamp=@ItemStamp"
                    ' A second command object; the existence check's command is not reused.
                    Dim myCommand2 As New SqlCommand(sqlStatement, myConnection)
                    myCommand2.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    ' returns the number of rows affected
                    Dim rowcount As Integer = myCommand2.ExecuteNonQuery
                    myConnection.Close()
                    ' Row count of the DELETE, 1 when the row was removed.
                    Return rowcount
                Else
                    myReader.Close()
                    myConnection.Close()
                    ' -3: no row with this stamp exists.
                    Return -3
                End If
            Catch ex As Exception
                ' Shown and swallowed; the function then returns 0.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' -4: no vessels connection string.
            Return -4
        End If
    End Function

    ''' <summary>
    ''' Returns the latest DateDREnd in DRHeaders of this vessel's own database, reached through
    ''' DatabaseConnectionString rather than the vessels database. Returns Today when no connection
    ''' string is set, no date is stored or the database cannot be read. It has to run after a
    ''' loader has set _DatabaseConnectionString, and before FindMinEditDate, which is derived from
    ''' its result.
    ''' </summary>
    Function FindValidityEditDate() As Date
        If DatabaseConnectionString <> "" Then
            Dim sqlConnection As String = DatabaseConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' MAX without GROUP BY returns exactly one row even for an empty table, with MaxDate
            ' null in that case, which the DBNull branch turns into Today.
            Dim sqlStatement As String = "SELECT MAX (DateDREnd) AS MaxDate FROM DRHeaders"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                If myReader.Read() Then
                    If myReader.Item("MaxDate") Is DBNull.Value Then
                        Return Today()
                    Else
                        ' The Object is converted to Date on return; the Finally block still runs
                        ' and closes the connection, which also closes the reader.
                        Return myReader.Item("MaxDate")
                    End If
                Else
                    myReader.Close()
                    myConnection.Close()
                    Return Today()
                End If
            Catch ex As Exception
                ' Errors are shown and the lookup falls back to Today, so a vessel still loads
                ' when its own database cannot be reached.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Today()
            Finally
                ' Runs on every path through the Try, including the Returns inside it.
                myConnection.Close()
            End Try
        Else
            ' No vessel database configured gives Today, the same as an empty DRHeaders table.
            Return Today()
        End If
    End Function

    ''' <summary>
    ''' Returns the first day of the month one, two or three months before ValidityEditDate, chosen
    ''' by the ValidityEdit value in the registry's Edition subkey. ValidityEditDate has to be set
    ''' first, and every caller in this class assigns it on the line before. Any other value after
    ''' funUnCode falls out of the Select Case, and the function then returns the default Date
    ''' value, since a Function without Return yields its type's default.
    ''' </summary>
    Function FindMinEditDate() As Date
        ' CreateSubKey opens the key for writing and creates it when missing, unlike the
        ' OpenSubKey calls in RegistryLoad; the stored value passes through funUnCode before the
        ' comparison.
        Dim EditDate As String = funUnCode(Registry.CurrentUser.CreateSubKey("Software\ZALVINIA\Edition").GetValue("ValidityEdit", ""))
        ' Only these three texts are recognised, compared as whole strings.
        Select Case EditDate
            Case "Last month"
                ' Example: with ValidityEditDate on the 17th of a month and "Last month",
                ' AddDays(-17 + 1) moves back 16 days to the 1st of that month, and AddMonths(-1)
                ' then lands on the 1st of the previous month. Going to the 1st first keeps a 31st
                ' from being cut to a shorter month's last day before the days are taken off.
                Return ValidityEditDate.AddDays(-ValidityEditDate.Day + 1).AddMonths(-1)
            ' Example: ValidityEditDate on the 1st of a month gives AddDays(0), leaving it
            ' unchanged, and AddMonths(-2) moves it to the 1st two months earlier.
            Case "Last 2 months"
                Return ValidityEditDate.AddDays(-ValidityEditDate.Day + 1).AddMonths(-2)
            ' Example: from the 28th, AddDays(-27) reaches the 1st of that month and AddMonths(-3)
            ' the 1st three months earlier.
            Case "Last 3 months"
                Return ValidityEditDate.AddDays(-ValidityEditDate.Day + 1).AddMonths(-3)
        End Select
    End Function

    ''' <summary>
    ''' Packs VesselPaths into the single string stored in the VesselPaths column: each entry
    ''' becomes Chr(135), its description, Chr(134) and its path, in collection order. Example:
    ''' NetworkRoot with path P1 and Help with an empty path give Chr(135) NetworkRoot Chr(134) P1
    ''' Chr(135) Help Chr(134). LoadPathsCollection reverses this, so neither separator character
    ''' may occur inside a description or a path.
    ''' </summary>
    Private Function UpdatePathsCollection() As String
        Dim PathNo As Integer = 0
        Dim PathsString As String = ""

        ' An empty collection is stored as an empty string, which the readers skip, leaving the
        ' in-memory paths untouched on the next load.
        If VesselPaths.VesselPathCollection.Count <> 0 Then
            For PathNo = 0 To VesselPaths.VesselPathCollection.Count - 1
                ' Every entry is written, including those with an empty path, so the default
                ' entries survive a round trip.
                PathsString = PathsString & Chr(135) & VesselPaths.VesselPathCollection(PathNo).PathDescription & Chr(134) & VesselPaths.VesselPathCollection(PathNo).Path
            Next
            Return PathsString
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Rebuilds VesselPaths from the string written by UpdatePathsCollection, one character at a
    ''' time. Text after Chr(135) collects into the description and text after Chr(134) into the
    ''' path, and the next Chr(135) or the end of the string closes the entry. Tracing the example
    ''' string: the leading Chr(135) adds nothing, NetworkRoot and P1 fill the first entry, and the
    ''' second Chr(135) adds it. Help is added after the loop with an empty path, giving two
    ''' entries.
    ''' </summary>
    Private Sub LoadPathsCollection(ByVal PathsString As String)
        Dim p As Integer = 0
        Dim Path As String = ""
        Dim PathDescription As String = ""
        ' True while characters go to the description, False after a Chr(134) while they go to the
        ' path.
        Dim Status As Boolean = True

        ' Existing entries are dropped first, so the result holds only what the string describes
        ' plus any top-up entries.
        VesselPaths.VesselPathCollection.Clear()
        ' Mid is 1-based, hence p runs from 1 to the string's length.
        For p = 1 To PathsString.Length
            Select Case Mid(PathsString, p, 1)
                Case Chr(135).ToString
                    ' An entry is added only when it has a description, which also makes the
                    ' leading separator harmless.
                    If PathDescription.Length <> 0 Then
                        Status = True
                        ' clsVesselPath takes the path first and the description second, matching
                        ' the default entries built in the constructor.
                        VesselPaths.VesselPathCollection.Add(New clsVesselPath(Path, PathDescription))
                        PathDescription = ""
                        Path = ""
                    End If
                Case Chr(134).ToString
                    Status = False
                Case Else
                    If Status = False Then
                        Path = Path & Mid(PathsString, p, 1)
                    Else
                        PathDescription = PathDescription & Mid(PathsString, p, 1)
                    End If
            End Select
        Next
        ' The last entry has no Chr(135) after it, so it is added here once the loop ends.
        If PathDescription.Length <> 0 Then
            VesselPaths.VesselPathCollection.Add(New clsVesselPath(Path, PathDescription))
            PathDescription = ""
            Path = ""
        End If

        ' Strings saved with six or seven entries are topped up to eight. Six gains Reports, and
        ' since the count is then seven, Economizer as well; seven gains only Economizer; any
        ' other count stays unchanged.
        If VesselPaths.VesselPathCollection.Count = 6 Then
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Reports"))
        End If
        If VesselPaths.VesselPathCollection.Count = 7 Then
            VesselPaths.VesselPathCollection.Add(New clsVesselPath("", "Economizer"))
        End If

    End Sub

    ''' <summary>
    ''' Builds a multi-line contact card from the address record whose stamp is given, looked up
    ''' through clsMAAddress over the vessel's own database. Lines end with ChrW(10): the person
    ''' line is always present, while phone, mobile, fax and e-mail appear only when non-empty, and
    ''' an extra empty line follows the e-mail. Example: person A, phone 1, e-mail E and title T
    ''' give A, Phone: 1, E-mail: E, an empty line and T, each ending in a line feed.
    ''' </summary>
    Public Function GetAddressCard(ByVal ContactItemStamp As String) As String
        Dim Card As String = ""
        ' An empty string comes back before any lookup when either the vessel database string or
        ' the stamp is empty.
        If _DatabaseConnectionString <> "" And ContactItemStamp <> "" Then
            Dim Address As New clsMAAddress(ContactItemStamp, _DatabaseConnectionString, False)
            ' A record with an empty VOYAddressNumber counts as not found and also yields an empty
            ' card.
            If Address.VOYAddressNumber <> "" Then
                With Address
                    Card = .ContactPerson & ChrW(10)
                    If .ContactPhone <> "" Then Card = Card & "Phone: " & .ContactPhone & ChrW(10)
                    If .ContactMobile <> "" Then Card = Card & "Mobile: " & .ContactMobile & ChrW(10)
                    If .ContactFax <> "" Then Card = Card & "Fax: " & .ContactFax & ChrW(10)
                    ' The empty line separating the contact part from the address part is written
                    ' only together with the e-mail line.
                    If .ContactEmail <> "" Then Card = Card & "E-mail: " & .ContactEmail & ChrW(10) & ChrW(10)

                    If .AddressTitle <> "" Then Card = Card & .AddressTitle & ChrW(10)
                    If .AddressLine <> "" Then Card = Card & .AddressLine & ChrW(10)

                    If .AddressCountry <> "" Then Card = Card & .AddressCountry & ChrW(10)
                End With
            End If
        End If
        ' The readers store this result in _MRVContactCard; it is never written to the Vessels
        ' table.
        Return Card
    End Function

    ''' <summary>
    ''' Looks up the VesselMailAddress column of the first row with the given vessel name,
    ''' independent of the row this object holds. Returns an empty string when there is no vessels
    ''' connection string, no such row, or an error.
    ''' </summary>
    Public Function GetVesselMailAddress(ByVal nVesselName As String) As String
        Dim VesselMailAddress As String = ""
        If VesselsConnectionString <> "" Then
            Dim sqlConnection As String = VesselsConnectionString
            Dim myConnection As SqlConnection = New SqlConnection(sqlConnection)

            ' Only the one column is selected, and the name is passed as a parameter.
            Dim sqlStatement As String = "SELECT VesselMailAddress FROM Vessels WHERE VesselName=@VesselName"
            Dim myCommand As New SqlCommand(sqlStatement, myConnection)
            myCommand.Parameters.AddWithValue("@VesselName", nVesselName)

            Try
                myConnection.Open()
                Dim myReader As SqlDataReader
                myReader = myCommand.ExecuteReader()

                ' DBNull.ToString returns an empty string, so a null address also comes back
                ' empty.
                If myReader.Read() Then
                    VesselMailAddress = myReader.Item("VesselMailAddress").ToString
                End If
                myReader.Close()
                myConnection.Close()

            Catch ex As Exception
                ' The error is shown and the empty default is returned below.
                XtraMessageBox.Show(ex.Message.ToString, "clsVessel_GetVesselMailAddress", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Return VesselMailAddress
    End Function

#End Region

#Region " IDisposable "

    ''' <summary>
    ''' Only Dispose(Boolean) reads or writes this flag.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        ' Nothing is released: every connection and reader in this class is a local variable of
        ' the method that uses it, so no resource outlives a call.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' SuppressFinalize tells the runtime not to finalize this object after an explicit
        ' Dispose; the class declares no finalizer of its own.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
