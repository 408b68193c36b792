' Keeps one program-wide object that holds the session's settings and shared working objects. It
' holds folder and help locations, database, FTP and mail connection details, synchronization
' options, notification switches, column display choices and consumption ratio options. Code that
' loads the settings writes them into this instance, and any code holding the instance reads them
' back through the properties. Alongside the settings it exposes public fields for the current
' user, the system status and a VoyagerStation object. It also exposes three collections: frames
' and vessels keyed by string in sorted lists, and an untyped list of notifications.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Environment
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class clsZALVINIA
    Implements IDisposable

#Region "Declarations"
    ''' <summary>
    ''' Every new instance starts with its Boolean fields False and its Integer fields 0. Its String
    ''' fields start as Nothing rather than an empty string, so a setting read before anything
    ''' assigns it yields Nothing, and callers must allow for that.
    ''' </summary>
    Private _IsInternetConnection As Boolean  'CONNECTION A INTERNET
    Private _CheckForUpdates As Boolean

    Private _IsTestMode As Boolean  'MODE TEST
    Private _SaveWindowsPositions As Boolean  'MEMORISER LES POSITIONS DES FENETRES
    Private _ZALVINIADirectory As String  'DOSSIER IXNOVO
    Private _HelpDirectoryLocal As String  'DOSSIER AIDE
    Private _HelpDirectoryOnLine As String  'DOSSIER AIDE
    Private _HelpFilesLocation As String  'DOSSIER AIDE
    Private _HelpFilesViewer As String  'HELP ONLINE OU LOCAL
    Private _HelpLanguage As String  'LANGUE DU SYSTEME D'AIDE
    ''' <summary>
    ''' The two connection strings are kept whole and apart from the separate server, login and
    ''' password fields below. Changing MsSQLServer, MsSQLLogin or MsSQLPassword later does not
    ''' alter them, because no setter touches any field but its own.
    ''' </summary>
    Private _VesselsConnectionString As String  'CONNEXION A LA BASE SQL MARS
    Private _VoyagerdataConnectionString As String  'CONNEXION A LA BASE SQL DE LA FLOTTE
    Private _MsSQLServer As String  'SERVEUR SQL
    Private _MsSQLLogin As String  'LOGIN SQL
    Private _MsSQLPassword As String  'PASSWORD SQL
    Private _FTPServer As String  'FTP (TRANSFERTS D'EXCEL)
    Private _FTPLogin As String  'FTP (TRANSFERTS D'EXCEL)
    Private _FTPPassword As String  'FTP (TRANSFERTS D'EXCEL)
    Private _UsersRoot As String  'DOSSIER RACINE DE L'UTILISATEUR
    Private _UpgradeRoot As String  'DOSSIER RACINE DES MISES A JOUR
    Private _MySQLServer As String  'SERVEUR MYSQL
    Private _MySQLLogin As String  'LOGIN MYSQL
    Private _MySQLPassword As String  'PASSWORD MYSQL
    ''' <summary>
    ''' Port and timeout are held as text, so a port such as 3306 is stored as "3306", and a
    ''' non-numeric entry is accepted without error. Any conversion to a number is left to the code
    ''' that reads them.
    ''' </summary>
    Private _MySQLPort As String  'PORT MYSQL
    Private _MySQLTimeOut As String  'DELAI MYSQL
    Private _MySQLUsersDatabase As String  'BASE DES UTILISATEURS
    Private _DBSystem As String  'SYSTEME DE BASE DE DONNES MYSQL OU SQLSERVER
    Private _SystemLanguage As String  'LANGUE DU SYSTEME
    ''' <summary>
    ''' The two thresholds are independent Integers, and neither setter compares one with the other.
    ''' A From of 30 with a To of 10, or negative values, are stored exactly as given.
    ''' </summary>
    Private _ExpiryRangeFrom As Integer  'SEUIL ENTREPRENEUR (DE)
    Private _ExpiryRangeTo As Integer  'SEUIL ENTREPRENEUR (A)
    Private _SynchronizationType As String  'TYPE DE SYNCHRONISATION
    Private _Autosynchronization As Boolean  'AUTOSYNCHRONISATION
    ''' <summary>
    ''' The synchronization time, mode and start time are plain strings that are not parsed here.
    ''' The period declared beside them is the only numeric synchronization setting.
    ''' </summary>
    Private _AutosynchronizationTime As String  'AUTOSYNCHRONISATION TIME
    Private _AutosynchronizationMode As String  'AUTOSYNCHRONISATION MODE
    Private _AutosynchronizationStartTime As String  'AUTOSYNCHRONISATION TIME
    Private _AutosynchronizationPeriod As Integer  'AUTOSYNCHRONISATION DELAI
    ''' <summary>
    ''' Although its comment speaks of days, this is a String, so a threshold of 30 is kept as the
    ''' text "30". Turning it into a number is left to whoever reads it.
    ''' </summary>
    Private _ValidityEdit As String  'SEUIL D'EDITION (JOURS)
    Private _POP3Server As String  'SERVEUR MAILS ENTRANTS
    Private _SMTPServer As String  'SERVEUR MAILS SORTANTS
    Private _MailLogin As String  'COMPTE MAIL
    Private _MailPassword As String  'MOT DE PASSE MAIL
    Private _DongleNumber As String  'NUMERO DE DONGLE
    Private _DefaultCurrency As String  'DEFAULT CURRENCY
    ''' <summary>
    ''' Both size limits are Integers. Zero is the starting value and is also accepted by the
    ''' setters, and nothing here rejects negative values.
    ''' </summary>
    Private _DocumentEnclosureMaxSize As Integer  'TAILLE MAXIMALE D'UNE PJ AUX DOCUMENTS (MO)
    Private _DrawingMaxSize As Integer  'TAILLE MAXIMALE D'UN DESSIN (MO)
    ''' <summary>
    ''' There are seven independent notification switches, one for each kind of item. All start
    ''' False, so every kind of notification is off until something sets it.
    ''' </summary>
    Private _NotificationDocument As Boolean
    Private _NotificationTask As Boolean
    Private _NotificationReportToConfirm As Boolean
    Private _NotificationRequisitionOrder As Boolean
    Private _NotificationWorkOrder As Boolean
    Private _NotificationJobToReport As Boolean
    Private _NotificationTransferToReport As Boolean
    ''' <summary>
    ''' These view switches start False, so the columns and the inactive jobs they control begin
    ''' hidden until set.
    ''' </summary>
    Private _ViewLastReportColumn As Boolean
    Private _ViewPeriodColumn As Boolean
    Private _DisplayInactiveJobs As Boolean
    ''' <summary>
    ''' The translation flag and its result are stored separately, and neither setter touches the
    ''' other. A reader can therefore see IsTranslated True next to a result left over from an
    ''' earlier assignment.
    ''' </summary>
    Private _IsTranslated As Boolean
    Private _TranslationResult As String
    Private _ExcludeOffHire As Boolean  'RATIOS CONSOMMATIONS
    Private _ApplyIceClassCFactor As Boolean  'RATIOS CONSOMMATIONS
    ''' <summary>
    ''' These are public fields, not properties, so any code holding this instance can replace them
    ''' directly. User, StatusSystem and VoyagerStation have no initializer and stay Nothing until
    ''' assigned.
    ''' </summary>
    Public User As clsUser
    ''' <summary>
    ''' Frames is created with the instance and kept ordered by key. As with any SortedList, Add
    ''' with a key already present throws ArgumentException and a Nothing key is rejected, while
    ''' assigning through the indexer replaces that key's entry.
    ''' </summary>
    Public Frames As New SortedList(Of String, modCls.clsFrame)
    Public StatusSystem As clsStatusSystem
    ''' <summary>
    ''' Vessels follows the same key rules as Frames, so each key maps to at most one clsVessel and
    ''' lookups by key use a binary search over the sorted keys.
    ''' </summary>
    Public Vessels As New SortedList(Of String, clsVessel)
    ''' <summary>
    ''' The ArrayList keeps insertion order only and accepts any object, including duplicates and
    ''' Nothing. Readers must cast each item and cannot count on items being unique.
    ''' </summary>
    Public Notifications As New ArrayList

    Public VoyagerStation As clsVoyagerStation

#End Region

#Region "Properties"
    ''' <summary>
    ''' Every property below has this shape: the getter returns its backing field and the setter
    ''' stores the value with no check, conversion or event. Assigning a new value at runtime
    ''' therefore notifies no other object, and an invalid value stays in place until overwritten.
    ''' </summary>
    Public Property IsInternetConnection() As Boolean
        Get
            Return _IsInternetConnection
        End Get
        Set(ByVal value As Boolean)
            _IsInternetConnection = value
        End Set
    End Property

    Public Property CheckForUpdates() As Boolean
        Get
            Return _CheckForUpdates
        End Get
        Set(ByVal value As Boolean)
            _CheckForUpdates = value
        End Set
    End Property

    Public Property IsTestMode() As Boolean
        Get
            Return _IsTestMode
        End Get
        Set(ByVal value As Boolean)
            _IsTestMode = value
        End Set
    End Property

    Public Property SaveWindowsPositions() As Boolean
        Get
            Return _SaveWindowsPositions
        End Get
        Set(ByVal value As Boolean)
            _SaveWindowsPositions = value
        End Set
    End Property

    ''' <summary>
    ''' Folder paths are stored exactly as given. No trailing separator is added or removed and the
    ''' folder is not checked for existence, so code that joins file names to these values must
    ''' handle both forms.
    ''' </summary>
    Public Property ZALVINIADirectory() As String
        Get
            Return _ZALVINIADirectory
        End Get
        Set(ByVal value As String)
            _ZALVINIADirectory = value
        End Set
    End Property

    Public Property HelpDirectoryLocal() As String
        Get
            Return _HelpDirectoryLocal
        End Get
        Set(ByVal value As String)
            _HelpDirectoryLocal = value
        End Set
    End Property

    Public Property HelpDirectoryOnLine() As String
        Get
            Return _HelpDirectoryOnLine
        End Get
        Set(ByVal value As String)
            _HelpDirectoryOnLine = value
        End Set
    End Property

    Public Property HelpFilesLocation() As String
        Get
            Return _HelpFilesLocation
        End Get
        Set(ByVal value As String)
            _HelpFilesLocation = value
        End Set
    End Property

    ''' <summary>
    ''' The viewer choice and the local and online help folders are independent strings. Setting the
    ''' viewer does not check that the matching folder has been set.
    ''' </summary>
    Public Property HelpFilesViewer() As String
        Get
            Return _HelpFilesViewer
        End Get
        Set(ByVal value As String)
            _HelpFilesViewer = value
        End Set
    End Property

    Public Property HelpLanguage() As String
        Get
            Return _HelpLanguage
        End Get
        Set(ByVal value As String)
            _HelpLanguage = value
        End Set
    End Property

    ''' <summary>
    ''' The stored string is returned as is, with nothing built from the server, login or database
    ''' properties of this class.
    ''' </summary>
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal value As String)
            _VesselsConnectionString = value
        End Set
    End Property

    Public Property VoyagerdataConnectionString() As String
        Get
            Return _VoyagerdataConnectionString
        End Get
        Set(ByVal value As String)
            _VoyagerdataConnectionString = value
        End Set
    End Property

    Public Property MsSQLServer() As String
        Get
            Return _MsSQLServer
        End Get
        Set(ByVal value As String)
            _MsSQLServer = value
        End Set
    End Property

    Public Property MsSQLLogin() As String
        Get
            Return _MsSQLLogin
        End Get
        Set(ByVal value As String)
            _MsSQLLogin = value
        End Set
    End Property

    Public Property MsSQLPassword() As String
        Get
            Return _MsSQLPassword
        End Get
        Set(ByVal value As String)
            _MsSQLPassword = value
        End Set
    End Property

    Public Property FTPServer() As String
        Get
            Return _FTPServer
        End Get
        Set(ByVal value As String)
            _FTPServer = value
        End Set
    End Property

    Public Property FTPLogin() As String
        Get
            Return _FTPLogin
        End Get
        Set(ByVal value As String)
            _FTPLogin = value
        End Set
    End Property

    Public Property FTPPassword() As String
        Get
            Return _FTPPassword
        End Get
        Set(ByVal value As String)
            _FTPPassword = value
        End Set
    End Property

    Public Property UsersRoot() As String
        Get
            Return _UsersRoot
        End Get
        Set(ByVal value As String)
            _UsersRoot = value
        End Set
    End Property

    Public Property UpgradeRoot() As String
        Get
            Return _UpgradeRoot
        End Get
        Set(ByVal value As String)
            _UpgradeRoot = value
        End Set
    End Property

    Public Property MySQLServer() As String
        Get
            Return _MySQLServer
        End Get
        Set(ByVal value As String)
            _MySQLServer = value
        End Set
    End Property

    Public Property MySQLLogin() As String
        Get
            Return _MySQLLogin
        End Get
        Set(ByVal value As String)
            _MySQLLogin = value
        End Set
    End Property

    Public Property MySQLPassword() As String
        Get
            Return _MySQLPassword
        End Get
        Set(ByVal value As String)
            _MySQLPassword = value
        End Set
    End Property

    ''' <summary>
    ''' The value is returned as the same text that was stored, with no check that it is a number or
    ''' within a port range.
    ''' </summary>
    Public Property MySQLPort() As String
        Get
            Return _MySQLPort
        End Get
        Set(ByVal value As String)
            _MySQLPort = value
        End Set
    End Property

    Public Property MySQLTimeOut() As String
        Get
            Return _MySQLTimeOut
        End Get
        Set(ByVal value As String)
            _MySQLTimeOut = value
        End Set
    End Property

    Public Property MySQLUsersDatabase() As String
        Get
            Return _MySQLUsersDatabase
        End Get
        Set(ByVal value As String)
            _MySQLUsersDatabase = value
        End Set
    End Property

    ''' <summary>
    ''' Any text is accepted here. Nothing limits the value to the two database systems its field
    ''' comment names, so a misspelled value is stored and returned as is.
    ''' </summary>
    Public Property DBSystem() As String
        Get
            Return _DBSystem
        End Get
        Set(ByVal value As String)
            _DBSystem = value
        End Set
    End Property

    Public Property SystemLanguage() As String
        Get
            Return _SystemLanguage
        End Get
        Set(ByVal value As String)
            _SystemLanguage = value
        End Set
    End Property

    ''' <summary>
    ''' Both ends of the range start at 0, so before they are set the range covers only the value 0.
    ''' </summary>
    Public Property ExpiryRangeFrom() As Integer
        Get
            Return _ExpiryRangeFrom
        End Get
        Set(ByVal value As Integer)
            _ExpiryRangeFrom = value
        End Set
    End Property

    Public Property ExpiryRangeTo() As Integer
        Get
            Return _ExpiryRangeTo
        End Get
        Set(ByVal value As Integer)
            _ExpiryRangeTo = value
        End Set
    End Property

    Public Property SynchronizationType() As String
        Get
            Return _SynchronizationType
        End Get
        Set(ByVal value As String)
            _SynchronizationType = value
        End Set
    End Property

    Public Property Autosynchronization() As Boolean
        Get
            Return _Autosynchronization
        End Get
        Set(ByVal value As Boolean)
            _Autosynchronization = value
        End Set
    End Property

    Public Property AutosynchronizationTime() As String
        Get
            Return _AutosynchronizationTime
        End Get
        Set(ByVal value As String)
            _AutosynchronizationTime = value
        End Set
    End Property

    Public Property AutosynchronizationMode() As String
        Get
            Return _AutosynchronizationMode
        End Get
        Set(ByVal value As String)
            _AutosynchronizationMode = value
        End Set
    End Property

    Public Property AutosynchronizationStartTime() As String
        Get
            Return _AutosynchronizationStartTime
        End Get
        Set(ByVal value As String)
            _AutosynchronizationStartTime = value
        End Set
    End Property

    ''' <summary>
    ''' The period starts at 0 and the setter accepts 0 or any negative value.
    ''' </summary>
    Public Property AutosynchronizationPeriod() As Integer
        Get
            Return _AutosynchronizationPeriod
        End Get
        Set(ByVal value As Integer)
            _AutosynchronizationPeriod = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored text unchanged, which is Nothing when it was never set.
    ''' </summary>
    Public Property ValidityEdit() As String
        Get
            Return _ValidityEdit
        End Get
        Set(ByVal value As String)
            _ValidityEdit = value
        End Set
    End Property

    Public Property POP3Server() As String
        Get
            Return _POP3Server
        End Get
        Set(ByVal value As String)
            _POP3Server = value
        End Set
    End Property

    Public Property SMTPServer() As String
        Get
            Return _SMTPServer
        End Get
        Set(ByVal value As String)
            _SMTPServer = value
        End Set
    End Property

    Public Property MailLogin() As String
        Get
            Return _MailLogin
        End Get
        Set(ByVal value As String)
            _MailLogin = value
        End Set
    End Property

    Public Property MailPassword() As String
        Get
            Return _MailPassword
        End Get
        Set(ByVal value As String)
            _MailPassword = value
        End Set
    End Property

    Public Property DongleNumber() As String
        Get
            Return _DongleNumber
        End Get
        Set(ByVal value As String)
            _DongleNumber = value
        End Set
    End Property

    Public Property DefaultCurrency() As String
        Get
            Return _DefaultCurrency
        End Get
        Set(ByVal value As String)
            _DefaultCurrency = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored limit. A value of 0 is what an instance reports when the setting was
    ''' never assigned.
    ''' </summary>
    Public Property DocumentEnclosureMaxSize() As Integer
        Get
            Return _DocumentEnclosureMaxSize
        End Get
        Set(ByVal value As Integer)
            _DocumentEnclosureMaxSize = value
        End Set
    End Property

    Public Property DrawingMaxSize() As Integer
        Get
            Return _DrawingMaxSize
        End Get
        Set(ByVal value As Integer)
            _DrawingMaxSize = value
        End Set
    End Property

    ''' <summary>
    ''' Each notification property reads and writes only its own flag, so turning one kind on leaves
    ''' the other six unchanged.
    ''' </summary>
    Public Property NotificationDocument() As Boolean
        Get
            Return _NotificationDocument
        End Get
        Set(ByVal value As Boolean)
            _NotificationDocument = value
        End Set
    End Property

    Public Property NotificationTask() As Boolean
        Get
            Return _NotificationTask
        End Get
        Set(ByVal value As Boolean)
            _NotificationTask = value
        End Set
    End Property

    Public Property NotificationReportToConfirm() As Boolean
        Get
            Return _NotificationReportToConfirm
        End Get
        Set(ByVal value As Boolean)
            _NotificationReportToConfirm = value
        End Set
    End Property

    Public Property NotificationRequisitionOrder() As Boolean
        Get
            Return _NotificationRequisitionOrder
        End Get
        Set(ByVal value As Boolean)
            _NotificationRequisitionOrder = value
        End Set
    End Property

    Public Property NotificationWorkOrder() As Boolean
        Get
            Return _NotificationWorkOrder
        End Get
        Set(ByVal value As Boolean)
            _NotificationWorkOrder = value
        End Set
    End Property

    Public Property NotificationJobToReport() As Boolean
        Get
            Return _NotificationJobToReport
        End Get
        Set(ByVal value As Boolean)
            _NotificationJobToReport = value
        End Set
    End Property

    Public Property NotificationTransferToReport() As Boolean
        Get
            Return _NotificationTransferToReport
        End Get
        Set(ByVal value As Boolean)
            _NotificationTransferToReport = value
        End Set
    End Property

    Public Property ViewLastReportColumn() As Boolean
        Get
            Return _ViewLastReportColumn
        End Get
        Set(ByVal value As Boolean)
            _ViewLastReportColumn = value
        End Set
    End Property

    Public Property ViewPeriodColumn() As Boolean
        Get
            Return _ViewPeriodColumn
        End Get
        Set(ByVal value As Boolean)
            _ViewPeriodColumn = value
        End Set
    End Property

    Public Property DisplayInactiveJobs() As Boolean
        Get
            Return _DisplayInactiveJobs
        End Get
        Set(ByVal value As Boolean)
            _DisplayInactiveJobs = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag does not clear or fill TranslationResult; both must be assigned by the
    ''' caller.
    ''' </summary>
    Public Property IsTranslated() As Boolean
        Get
            Return _IsTranslated
        End Get
        Set(ByVal value As Boolean)
            _IsTranslated = value
        End Set
    End Property

    Public Property TranslationResult() As String
        Get
            Return _TranslationResult
        End Get
        Set(ByVal value As String)
            _TranslationResult = value
        End Set
    End Property

    ''' <summary>
    ''' The two ratio switches are separate Booleans, so all four combinations of them can be
    ''' stored. Both start False.
    ''' </summary>
    Public Property ExcludeOffHire() As Boolean
        Get
            Return _ExcludeOffHire
        End Get
        Set(ByVal value As Boolean)
            _ExcludeOffHire = value
        End Set
    End Property

    Public Property ApplyIceClassCFactor() As Boolean
        Get
            Return _ApplyIceClassCFactor
        End Get
        Set(ByVal value As Boolean)
            _ApplyIceClassCFactor = value
        End Set
    End Property
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Starts False for every new instance.
    ''' </summary>
    Private disposedValue As Boolean 'Pour détecter les appels redondants

#End Region

End Class
