Imports System.Data.SqlClient
Imports System.Net.Mail

Public Class clsTAHeader
    Implements IDisposable

    'Connections

    'Table: TAHeaders
    Private _ItemStamp As String
    Private _Clipping As String
    Private _TANumber As String
    Private _Count As Integer
    Private _Status As String
    Private _Location As String
    Private _SequenceActual As Integer
    Private _SequencesTotal As Integer
    Private _IsNew As Boolean
    Private _IsDeleted As Boolean
    Private _IsUrgent As Boolean
    Private _IsPrivate As Boolean
    Private _IsCompleted As Boolean
    Private _LayoutNo As String
    Private _LayoutName As String
    Private _LayoutString As String
    Private _Title As String
    Private _Description As String
    Private _Comments As String
    Private _Involved As String
    Private _OwnerPosition As String
    Private _OwnerPositionDisplayed As String
    Private _OwnerSignature As String
    Private _OpenerPosition As String
    Private _OpenerSignature As String
    Private _DateCreated As Date
    Private _DateDue As Date
    Private _DateCompleted As Date
    Private _PercentGone As Integer
    Private _EnclosersPath As String
    Private _ConnectionString As String
    Private _VesselsConnectionString As String


#Region " Child Classes "

    'Table: TAItems
    Public TAItems As clsTAItems
    Public TAItemsGhosts As clsTAItems

    'Table: TAEnclosers
    Public TAEnclosers As clsTAEnclosures
    Public TAEnclosersGhosts As clsTAEnclosures

    'Table: TADocuments
    Public TADocuments As clsTADocuments
    Public TADocumentsGhosts As clsTADocuments

#End Region

#Region " Parent Classes "

    Public TAVessel As clsVessel

#End Region

#Region " Properties "

    'Table: TAHeaders
    Public Property ItemStamp As String
        Get
            Return _ItemStamp
        End Get
        Set(value As String)
            _ItemStamp = value
        End Set
    End Property
    Public Property Clipping As String
        Get
            Return _Clipping
        End Get
        Set(value As String)
            _Clipping = value
        End Set
    End Property
    Public Property TANumber As String
        Get
            Return _TANumber
        End Get
        Set(value As String)
            _TANumber = value
        End Set
    End Property
    Public Property Count As Integer
        Get
            Return _Count
        End Get
        Set(value As Integer)
            _Count = value
        End Set
    End Property
    Public Property Status As String
        Get
            Return _Status
        End Get
        Set(value As String)
            _Status = value
        End Set
    End Property
    Public Property Location As String
        Get
            Return _Location
        End Get
        Set(value As String)
            _Location = value
        End Set
    End Property
    Public Property SequenceActual As Integer
        Get
            Return _SequenceActual
        End Get
        Set(value As Integer)
            _SequenceActual = value
        End Set
    End Property
    Public Property SequencesTotal As Integer
        Get
            Return _SequencesTotal
        End Get
        Set(value As Integer)
            _SequencesTotal = value
        End Set
    End Property
    Public Property IsNew As Boolean
        Get
            Return _IsNew
        End Get
        Set(value As Boolean)
            _IsNew = value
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
    Public Property IsUrgent As Boolean
        Get
            Return _IsUrgent
        End Get
        Set(value As Boolean)
            _IsUrgent = value
        End Set
    End Property
    Public Property IsPrivate As Boolean
        Get
            Return _IsPrivate
        End Get
        Set(value As Boolean)
            _IsPrivate = value
        End Set
    End Property
    Public Property IsCompleted As Boolean
        Get
            Return _IsCompleted
        End Get
        Set(value As Boolean)
            _IsCompleted = value
        End Set
    End Property
    Public Property LayoutNo As String
        Get
            Return _LayoutNo
        End Get
        Set(value As String)
            _LayoutNo = value
        End Set
    End Property
    Public Property LayoutName As String
        Get
            Return _LayoutName
        End Get
        Set(value As String)
            _LayoutName = value
        End Set
    End Property
    Public Property LayoutString As String
        Get
            Return _LayoutString
        End Get
        Set(value As String)
            _LayoutString = value
        End Set
    End Property
    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set(value As String)
            _Description = value
        End Set
    End Property
    Public Property Comments As String
        Get
            Return _Comments
        End Get
        Set(value As String)
            _Comments = value
        End Set
    End Property
    Public Property Involved As String
        Get
            Return _Involved
        End Get
        Set(value As String)
            _Involved = value
        End Set
    End Property
    Public Property OwnerPosition As String
        Get
            Return _OwnerPosition
        End Get
        Set(value As String)
            _OwnerPosition = value
        End Set
    End Property
    Public Property OwnerPositionDisplayed As String
        Get
            Return _OwnerPositionDisplayed
        End Get
        Set(value As String)
            _OwnerPositionDisplayed = value
        End Set
    End Property
    Public Property OwnerSignature As String
        Get
            Return _OwnerSignature
        End Get
        Set(value As String)
            _OwnerSignature = value
        End Set
    End Property
    Public Property OpenerPosition As String
        Get
            Return _OpenerPosition
        End Get
        Set(value As String)
            _OpenerPosition = value
        End Set
    End Property
    Public Property OpenerSignature As String
        Get
            Return _OpenerSignature
        End Get
        Set(value As String)
            _OpenerSignature = value
        End Set
    End Property
    Public Property DateCreated As Date
        Get
            Return _DateCreated
        End Get
        Set(value As Date)
            _DateCreated = value
        End Set
    End Property
    Public Property DateDue As Date
        Get
            Return _DateDue
        End Get
        Set(value As Date)
            _DateDue = value
        End Set
    End Property
    Public Property DateCompleted As Date
        Get
            Return _DateCompleted
        End Get
        Set(value As Date)
            _DateCompleted = value
        End Set
    End Property
    Public Property PercentGone As Integer
        Get
            Return _PercentGone
        End Get
        Set(value As Integer)
            _PercentGone = value
        End Set
    End Property
    Public Property EnclosersPath As String
        Get
            Return _EnclosersPath
        End Get
        Set(value As String)
            _EnclosersPath = value
        End Set
    End Property
    Public Property ConnectionString As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    Public Property VesselsConnectionString As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(value As String)
            _VesselsConnectionString = value
        End Set
    End Property

#End Region

#Region " Constructors "

    'Standard constructor for new object
    Public Sub New(Vessel As clsVessel, LayoutNumber As String, Location As String, DatabaseConnectionString As String, VesselsConnectionString As String, EnclosersPath As String, Optional IsFromExport As Boolean = False)

        'Variables
        _ItemStamp = System.Guid.NewGuid.ToString
        _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
        _ConnectionString = DatabaseConnectionString
        _VesselsConnectionString = VesselsConnectionString
        _Location = Location
        _Count = funFixCount()
        _TANumber = funFixNumber(Vessel.VesselPrefix)
        _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path
        _Status = "Project"
        _SequenceActual = 1
        _SequencesTotal = 0 'Will be fulfiled after Layout attachement and further by procFixSequencesTotal
        _IsNew = True
        _IsDeleted = False
        _IsUrgent = False
        _IsPrivate = False
        _IsCompleted = False
        _LayoutNo = LayoutNumber
        _LayoutName = "" 'Will be fulfiled after Layout attachement by procFixLayoutData
        _LayoutString = "" 'Will be fulfiled after Layout attachement by procFixLayoutData
        _Title = ""
        _Description = ""
        _Comments = Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " New task created by: " & frmZALVINIA.ZALVINIA.User.UserSignature
        _Involved = ""
        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
        _DateCreated = Date.Today
        _DateDue = Date.Today 'Changed later year and month by user
        _DateCompleted = Date.Today
        _PercentGone = 0 'Work in progress

        'Fixing layout detailsat the beginning
        procFixLayoutDetailsByNumber()

        'Declarations of child classes
        procDeclareChildClasses()

        'Relations with parent class(es)
        TAVessel = Vessel

        'Fixing SequencesTotal and initial data
        procFixSequencesTotal()

    End Sub
    'Overloaded constructor searchig for object instance in database by ItemStamp
    Public Sub New(Vessel As clsVessel, ItemStamp As String, EnclosersPath As String, DatabaseConnectionString As String, VesselsConnectionString As String)

        If (ItemStamp <> "") Then

            'Variables
            _ItemStamp = ItemStamp
            _ConnectionString = DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString

            If (DatabaseConnectionString <> "" And VesselsConnectionString <> "") Then
                'Searching for instance in database
                Dim conTA As New SqlConnection(_ConnectionString)
                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE ItemStamp = @ItemStamp"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try

                    'Opening connection with database
                    conTA.Open()

                    'Reading by cursor
                    rdrTA = cmdTA.ExecuteReader()
                    If rdrTA.Read() Then 'Instance exists


                        'Fullfiling variables with data from database
                        If rdrTA("TAH_Clipping") Is DBNull.Value Then
                            _Clipping = ""
                        Else
                            _Clipping = rdrTA("TAH_Clipping").ToString
                        End If
                        If rdrTA("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = rdrTA("TaskNumber").ToString
                        End If
                        If rdrTA("Count") Is DBNull.Value Then
                            _Count = funFixCount()
                        Else
                            _Count = rdrTA("Count")
                        End If
                        If rdrTA("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = rdrTA("Status").ToString
                        End If
                        If rdrTA("Location") Is DBNull.Value Then
                            _Location = ""
                        Else
                            _Location = rdrTA("Location").ToString
                        End If
                        If rdrTA("SequenceActual") Is DBNull.Value Then
                            _SequenceActual = 1
                        Else
                            _SequenceActual = rdrTA("SequenceActual")
                        End If
                        _SequencesTotal = 0
                        _IsNew = False
                        If rdrTA("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = rdrTA("IsDeleted")
                        End If
                        If rdrTA("IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = rdrTA("IsUrgent")
                        End If
                        If rdrTA("IsPrivate") Is DBNull.Value Then
                            _IsPrivate = False
                        Else
                            _IsPrivate = rdrTA("IsPrivate")
                        End If
                        If rdrTA("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = rdrTA("IsCompleted")
                        End If
                        If rdrTA("LayoutNo") Is DBNull.Value Then
                            _LayoutNo = ""
                        Else
                            _LayoutNo = rdrTA("LayoutNo").ToString
                        End If
                        procFixLayoutDetailsByNumber()
                        If rdrTA("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = rdrTA("Title").ToString
                        End If
                        If rdrTA("Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = rdrTA("Description").ToString
                        End If
                        If rdrTA("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdrTA("Comments").ToString
                        End If
                        If rdrTA("Involved") Is DBNull.Value Then
                            _Involved = ""
                        Else
                            _Involved = rdrTA("Involved").ToString
                        End If
                        If rdrTA("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = rdrTA("OwnerPosition").ToString
                        End If
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition)
                        If rdrTA("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = rdrTA("OwnerSignature").ToString
                        End If
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        If rdrTA("DateCreated") Is DBNull.Value Then
                            _DateCreated = Date.Today
                        Else
                            _DateCreated = rdrTA("DateCreated")
                        End If
                        If rdrTA("DateDue") Is DBNull.Value Then
                            _DateDue = Date.Today
                        Else
                            _DateDue = rdrTA("DateDue")
                        End If
                        If rdrTA("DateCompleted") Is DBNull.Value Then
                            _DateCompleted = Date.Today
                        Else
                            _DateCompleted = rdrTA("DateCompleted")
                        End If
                        If (DateDiff(DateInterval.Day, _DateCreated, _DateDue) <> 0) Then
                            _PercentGone = (DateDiff(DateInterval.Day, _DateCreated, Date.Today) / DateDiff(DateInterval.Day, _DateCreated, _DateDue)) * 100
                        Else
                            _PercentGone = 100
                        End If

                        'Child classes deklarations
                        TAItems = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAItemsGhosts = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAEnclosers = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TAEnclosersGhosts = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TADocuments = New clsTADocuments(_ItemStamp, _ConnectionString)
                        TADocumentsGhosts = New clsTADocuments(_ItemStamp, _ConnectionString)

                        'Relations with parent class
                        TAVessel = Vessel

                        'Child class variables
                        _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    Else 'Instance not exists in database - preparation to create

                        'Variables
                        _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                        _Count = funFixCount()
                        _TANumber = "ERRO00-TA-0000"
                        _Status = "Project"
                        _SequenceActual = 1
                        _SequencesTotal = 0
                        _Location = Location
                        _IsNew = True
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsPrivate = False
                        _IsCompleted = False
                        _LayoutNo = "0000"
                        _LayoutName = ""
                        _LayoutString = ""
                        _Title = ""
                        _Description = ""
                        _Comments = ""
                        _Involved = ""
                        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                        _DateCreated = Date.Today
                        _DateDue = Date.Today 'Changed later year and month by user
                        _PercentGone = 0

                        'Relations with parent class(es)
                        TAVessel = Vessel

                        'Child class variables
                        _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                        'Child classes declarations
                        procDeclareChildClasses()

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    End If

                    'Closing cursor and db connection
                    rdrTA.Close()
                    conTA.Close()


                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                'Variables
                _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                _Count = funFixCount()
                _TANumber = "ERRO00-TA-0000"
                _Status = "Project"
                _SequenceActual = 1
                _SequencesTotal = 0
                _Location = Location
                _IsNew = True
                _IsDeleted = False
                _IsUrgent = False
                _IsPrivate = False
                _IsCompleted = False
                _LayoutNo = "0000"
                _LayoutName = ""
                _LayoutString = ""
                _Title = ""
                _Description = ""
                _Comments = ""
                _Involved = ""
                _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                _DateCreated = Date.Today
                _DateDue = Date.Today 'Changed later year and month by user
                _PercentGone = 0

                'Relations with parent class(es)
                TAVessel = Vessel

                'Child class variables
                _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                'Child classes declarations
                procDeclareChildClasses()

                'Fixing SequencesTotal and initial data
                procFixSequencesTotal()

            End If


        End If

    End Sub

    'Overloaded constructor searchig for object instance in database by TANumber
    Public Sub New(Vessel As clsVessel, TANumber As String, EnclosersPath As String, VesselsConnectionString As String)

        If (TANumber <> "") Then

            'Variables
            _TANumber = TANumber
            _ConnectionString = Vessel.DatabaseConnectionString
            _VesselsConnectionString = VesselsConnectionString

            If (_ConnectionString <> "" And _VesselsConnectionString <> "") Then
                'Searching for instance in database
                Dim conTA As New SqlConnection(_ConnectionString)
                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE TaskNumber = @TaskNumber"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@TaskNumber", _TANumber)

                Try

                    'Opening connection with database
                    conTA.Open()

                    'Reading by cursor
                    rdrTA = cmdTA.ExecuteReader()
                    If rdrTA.Read() Then 'Instance exists

                        'Fullfiling variables with data from database
                        If rdrTA("ItemStamp") Is DBNull.Value Then
                            _ItemStamp = ""
                        Else
                            _ItemStamp = rdrTA("ItemStamp").ToString
                        End If
                        If rdrTA("TAH_Clipping") Is DBNull.Value Then
                            _Clipping = ""
                        Else
                            _Clipping = rdrTA("TAH_Clipping").ToString
                        End If
                        If rdrTA("Count") Is DBNull.Value Then
                            _Count = funFixCount()
                        Else
                            _Count = rdrTA("Count")
                        End If
                        If rdrTA("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = rdrTA("Status").ToString
                        End If
                        If rdrTA("Location") Is DBNull.Value Then
                            _Location = ""
                        Else
                            _Location = rdrTA("Location").ToString
                        End If
                        If rdrTA("SequenceActual") Is DBNull.Value Then
                            _SequenceActual = 1
                        Else
                            _SequenceActual = rdrTA("SequenceActual")
                        End If
                        _SequencesTotal = 0
                        _IsNew = False
                        If rdrTA("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = rdrTA("IsDeleted")
                        End If
                        If rdrTA("IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = rdrTA("IsUrgent")
                        End If
                        If rdrTA("IsPrivate") Is DBNull.Value Then
                            _IsPrivate = False
                        Else
                            _IsPrivate = rdrTA("IsPrivate")
                        End If
                        If rdrTA("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = rdrTA("IsCompleted")
                        End If
                        If rdrTA("LayoutNo") Is DBNull.Value Then
                            _LayoutNo = ""
                        Else
                            _LayoutNo = rdrTA("LayoutNo").ToString
                        End If
                        procFixLayoutDetailsByNumber()
                        If rdrTA("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = rdrTA("Title").ToString
                        End If
                        If rdrTA("Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = rdrTA("Description").ToString
                        End If
                        If rdrTA("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdrTA("Comments").ToString
                        End If
                        If rdrTA("Involved") Is DBNull.Value Then
                            _Involved = ""
                        Else
                            _Involved = rdrTA("Involved").ToString
                        End If
                        If rdrTA("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = rdrTA("OwnerPosition").ToString
                        End If
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition)
                        If rdrTA("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = rdrTA("OwnerSignature").ToString
                        End If
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        If rdrTA("DateCreated") Is DBNull.Value Then
                            _DateCreated = Date.Today
                        Else
                            _DateCreated = rdrTA("DateCreated")
                        End If
                        If rdrTA("DateDue") Is DBNull.Value Then
                            _DateDue = Date.Today
                        Else
                            _DateDue = rdrTA("DateDue")
                        End If
                        If rdrTA("DateCompleted") Is DBNull.Value Then
                            _DateCompleted = Date.Today
                        Else
                            _DateCompleted = rdrTA("DateCompleted")
                        End If
                        If (DateDiff(DateInterval.Day, _DateCreated, _DateDue) <> 0) Then
                            _PercentGone = (DateDiff(DateInterval.Day, _DateCreated, Date.Today) / DateDiff(DateInterval.Day, _DateCreated, _DateDue)) * 100
                        Else
                            _PercentGone = 100
                        End If

                        'Child classes deklarations
                        TAItems = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAItemsGhosts = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAEnclosers = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TAEnclosersGhosts = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TADocuments = New clsTADocuments(_ItemStamp, _ConnectionString)
                        TADocumentsGhosts = New clsTADocuments(_ItemStamp, _ConnectionString)

                        'Relations with parent class
                        TAVessel = Vessel

                        'Child class variables
                        _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    Else 'Instance not exists in database - preparation to create

                        'Variables
                        _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                        _Count = funFixCount()
                        _ItemStamp = System.Guid.NewGuid.ToString
                        _Status = "Project"
                        _SequenceActual = 1
                        _SequencesTotal = 0
                        _Location = Location
                        _IsNew = True
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsPrivate = False
                        _IsCompleted = False
                        _LayoutNo = "0000"
                        _LayoutName = ""
                        _LayoutString = ""
                        _Title = ""
                        _Description = ""
                        _Comments = ""
                        _Involved = ""
                        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                        _DateCreated = Date.Today
                        _DateDue = Date.Today 'Changed later year and month by user
                        _PercentGone = 0

                        'Relations with parent class(es)
                        TAVessel = Vessel

                        'Child class variables
                        _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                        'Child classes declarations
                        procDeclareChildClasses()

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    End If

                    'Closing cursor and db connection
                    rdrTA.Close()
                    conTA.Close()

                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try
            Else

                'Variables
                _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                _Count = funFixCount()
                _ItemStamp = System.Guid.NewGuid.ToString
                _Status = "Project"
                _SequenceActual = 1
                _SequencesTotal = 0
                _Location = Location
                _IsNew = True
                _IsDeleted = False
                _IsUrgent = False
                _IsPrivate = False
                _IsCompleted = False
                _LayoutNo = "0000"
                _LayoutName = ""
                _LayoutString = ""
                _Title = ""
                _Description = ""
                _Comments = ""
                _Involved = ""
                _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                _DateCreated = Date.Today
                _DateDue = Date.Today 'Changed later year and month by user
                _PercentGone = 0

                'Relations with parent class(es)
                TAVessel = Vessel

                'Child class variables
                _EnclosersPath = Vessel.VesselPaths.VesselPathCollection(2).Path

                'Child classes declarations
                procDeclareChildClasses()

                'Fixing SequencesTotal and initial data
                procFixSequencesTotal()

            End If

        End If

    End Sub

#End Region

#Region " FIX-Procedures "

    Public Sub LoadByItemStamp(SelectedTaskItemStamp As String)

        'NOTE !!! This method is created for frmTaskHandler efficiency. Do not use for any other purposes !!!

        If (SelectedTaskItemStamp <> "") Then

            'Variables
            _ItemStamp = SelectedTaskItemStamp

            If (_ConnectionString <> "" And _VesselsConnectionString <> "") Then
                'Searching for instance in database
                Dim conTA As New SqlConnection(_ConnectionString)
                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE ItemStamp = @ItemStamp"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

                Try

                    'Opening connection with database
                    conTA.Open()

                    'Reading by cursor
                    rdrTA = cmdTA.ExecuteReader()
                    If rdrTA.Read() Then 'Instance exists


                        'Fullfiling variables with data from database
                        If rdrTA("TAH_Clipping") Is DBNull.Value Then
                            _Clipping = ""
                        Else
                            _Clipping = rdrTA("TAH_Clipping").ToString
                        End If
                        If rdrTA("TaskNumber") Is DBNull.Value Then
                            _TANumber = "ERRO00-TA-0000"
                        Else
                            _TANumber = rdrTA("TaskNumber").ToString
                        End If
                        If rdrTA("Count") Is DBNull.Value Then
                            _Count = funFixCount()
                        Else
                            _Count = rdrTA("Count")
                        End If
                        If rdrTA("Status") Is DBNull.Value Then
                            _Status = ""
                        Else
                            _Status = rdrTA("Status").ToString
                        End If
                        If rdrTA("Location") Is DBNull.Value Then
                            _Location = ""
                        Else
                            _Location = rdrTA("Location").ToString
                        End If
                        If rdrTA("SequenceActual") Is DBNull.Value Then
                            _SequenceActual = 1
                        Else
                            _SequenceActual = rdrTA("SequenceActual")
                        End If
                        _SequencesTotal = 0
                        _IsNew = False
                        If rdrTA("IsDeleted") Is DBNull.Value Then
                            _IsDeleted = False
                        Else
                            _IsDeleted = rdrTA("IsDeleted")
                        End If
                        If rdrTA("IsUrgent") Is DBNull.Value Then
                            _IsUrgent = False
                        Else
                            _IsUrgent = rdrTA("IsUrgent")
                        End If
                        If rdrTA("IsPrivate") Is DBNull.Value Then
                            _IsPrivate = False
                        Else
                            _IsPrivate = rdrTA("IsPrivate")
                        End If
                        If rdrTA("IsCompleted") Is DBNull.Value Then
                            _IsCompleted = False
                        Else
                            _IsCompleted = rdrTA("IsCompleted")
                        End If
                        If rdrTA("LayoutNo") Is DBNull.Value Then
                            _LayoutNo = ""
                        Else
                            _LayoutNo = rdrTA("LayoutNo").ToString
                        End If
                        procFixLayoutDetailsByNumber()
                        If rdrTA("Title") Is DBNull.Value Then
                            _Title = ""
                        Else
                            _Title = rdrTA("Title").ToString
                        End If
                        If rdrTA("Description") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = rdrTA("Description").ToString
                        End If
                        If rdrTA("Comments") Is DBNull.Value Then
                            _Comments = ""
                        Else
                            _Comments = rdrTA("Comments").ToString
                        End If
                        If rdrTA("Involved") Is DBNull.Value Then
                            _Involved = ""
                        Else
                            _Involved = rdrTA("Involved").ToString
                        End If
                        If rdrTA("OwnerPosition") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = rdrTA("OwnerPosition").ToString
                        End If
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition)
                        If rdrTA("OwnerSignature") Is DBNull.Value Then
                            _OwnerSignature = ""
                        Else
                            _OwnerSignature = rdrTA("OwnerSignature").ToString
                        End If
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2)
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature
                        If rdrTA("DateCreated") Is DBNull.Value Then
                            _DateCreated = Date.Today
                        Else
                            _DateCreated = rdrTA("DateCreated")
                        End If
                        If rdrTA("DateDue") Is DBNull.Value Then
                            _DateDue = Date.Today
                        Else
                            _DateDue = rdrTA("DateDue")
                        End If
                        If rdrTA("DateCompleted") Is DBNull.Value Then
                            _DateCompleted = Date.Today
                        Else
                            _DateCompleted = rdrTA("DateCompleted")
                        End If
                        If (DateDiff(DateInterval.Day, _DateCreated, _DateDue) <> 0) Then
                            _PercentGone = (DateDiff(DateInterval.Day, _DateCreated, Date.Today) / DateDiff(DateInterval.Day, _DateCreated, _DateDue)) * 100
                        Else
                            _PercentGone = 100
                        End If

                        'Child classes deklarations
                        TAItems = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAItemsGhosts = New clsTAItems(_TANumber, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
                        TAEnclosers = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TAEnclosersGhosts = New clsTAEnclosures(_TANumber, _OpenerPosition, _ConnectionString, _VesselsConnectionString)
                        TADocuments = New clsTADocuments(_ItemStamp, _ConnectionString)
                        TADocumentsGhosts = New clsTADocuments(_ItemStamp, _ConnectionString)

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    Else 'Instance not exists in database - preparation to create

                        'Variables
                        _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                        _Count = funFixCount()
                        _TANumber = "ERRO00-TA-0000"
                        _Status = "Project"
                        _SequenceActual = 1
                        _SequencesTotal = 0
                        _Location = Location
                        _IsNew = True
                        _IsDeleted = False
                        _IsUrgent = False
                        _IsPrivate = False
                        _IsCompleted = False
                        _LayoutNo = "0000"
                        _LayoutName = ""
                        _LayoutString = ""
                        _Title = ""
                        _Description = ""
                        _Comments = ""
                        _Involved = ""
                        _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                        _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                        _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                        _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                        _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                        _DateCreated = Date.Today
                        _DateDue = Date.Today 'Changed later year and month by user
                        _PercentGone = 0

                        'Fixing SequencesTotal and initial data
                        procFixSequencesTotal()

                    End If

                    'Closing cursor and db connection
                    rdrTA.Close()
                    conTA.Close()


                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                'Variables
                _Clipping = "" 'Can be empty from the beginning, or fulfill after import effective TA
                _Count = funFixCount()
                _TANumber = "ERRO00-TA-0000"
                _Status = "Project"
                _SequenceActual = 1
                _SequencesTotal = 0
                _Location = Location
                _IsNew = True
                _IsDeleted = False
                _IsUrgent = False
                _IsPrivate = False
                _IsCompleted = False
                _LayoutNo = "0000"
                _LayoutName = ""
                _LayoutString = ""
                _Title = ""
                _Description = ""
                _Comments = ""
                _Involved = ""
                _OwnerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Later changed to displayed one
                _OwnerPositionDisplayed = funFixOwnerPositionDisplayed(_OwnerPosition) 'Later change during application
                _OwnerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Later change during application
                _OpenerPosition = frmZALVINIA.ZALVINIA.User.Login.Substring(0, 2) 'Will not be changed
                _OpenerSignature = frmZALVINIA.ZALVINIA.User.UserSignature 'Will not be changed
                _DateCreated = Date.Today
                _DateDue = Date.Today 'Changed later year and month by user
                _PercentGone = 0

                'Fixing SequencesTotal and initial data
                procFixSequencesTotal()

            End If


        End If

    End Sub
    Private Sub procDeclareChildClasses()

        TAItems = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
        TAItemsGhosts = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
        TAEnclosers = New clsTAEnclosures(_TANumber, _ConnectionString)
        TAEnclosersGhosts = New clsTAEnclosures(_TANumber, _ConnectionString)
        TADocuments = New clsTADocuments(_ItemStamp, _ConnectionString)
        TADocumentsGhosts = New clsTADocuments(_ItemStamp, _ConnectionString)

    End Sub
    Public Sub ChangeLayoutByNumber(nLayoutNumber As String)

        'Variables
        _LayoutNo = nLayoutNumber

        'Fullfiling layout details using procFixLayoutDetails
        procFixLayoutDetailsByNumber()

        'Child classes declarations
        TAItems = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
        TAItemsGhosts = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)

        'Fixing sequences total and initial data
        procFixSequencesTotal()

    End Sub
    Public Sub ChangeLayoutByName(nLayoutName As String)

        'Variables
        _LayoutName = nLayoutName

        'Fullfiling layout details using procFixLayoutDetails
        procFixLayoutDetailsByName()

        'Child classes declarations
        TAItems = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)
        TAItemsGhosts = New clsTAItems(_TANumber, _LayoutString, _OpenerPosition, _OpenerSignature, _ConnectionString, _VesselsConnectionString)

        'Explicit transfer of privon layout to header
        _IsPrivate = TAItems.IsPrivate

        'Fixing sequences total and initial data
        procFixSequencesTotal()

    End Sub
    Private Sub procLogInChangeTAHeader(ElementItemStamp As String, ChangeDescription As String, FromValue As String, ToValue As String, PictureStatus As String)

        'Variables
        Dim LogChange = New clsLogChangesItem(_ConnectionString)

        LogChange.ElementItemStamp = ElementItemStamp
        LogChange.ElementNumber = _TANumber
        LogChange.ElementDescription = ChangeDescription
        LogChange.LogDateTime = Date.Now
        LogChange.LogUserName = frmZALVINIA.ZALVINIA.User.UserSignature
        LogChange.LogUserPosition = frmZALVINIA.ZALVINIA.User.Position
        LogChange.FromValue = FromValue
        LogChange.ToValue = ToValue
        LogChange.LogPicture = PictureStatus

        'Updating to database
        LogChange.UpdateNew(False, "")

    End Sub
    Private Sub procLogInChangesTAItem(nTAItem As clsTAItem, nTAItemGhost As clsTAItem)



    End Sub
    Private Function funCheckCanBeForwarded() As String

        'For each TAItems child class collection elem there are checks:
        '1 - any TOO with invalid owner found
        '2 - any CON with invalid owner found
        '3 - any NOT with invalid owner found
        'If any error happend - procedure returns string depended on error

        'NOTE !!! This function works with the assumption that check one of TAItems collection is THE master type - "FRM". It constains the task opener and that is who is creating task !!!

        'Variables
        Dim i As Integer
        Dim StatusToos As Integer = -1
        Dim StatusCons As Integer = -1
        Dim StatusNots As Integer = -1


        For i = 0 To TAItems.TAItemsCollection.Count - 1

            Select Case TAItems.TAItemsCollection.Item(i).Type
                Case "TOO"
                    If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "" And TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                        StatusToos = 1
                    Else
                        If StatusToos = -1 Then
                            StatusToos = 0
                        End If
                        If TAItems.TAItemsCollection.Item(i).OwnerPosition = "" Then
                            StatusToos = 0
                        End If
                    End If
                Case "CON"
                    If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "" And TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                        StatusCons = 1
                    Else
                        If StatusCons = -1 Then
                            StatusCons = 0
                        End If
                        If TAItems.TAItemsCollection.Item(i).OwnerPosition = "" Then
                            StatusCons = 0
                        End If
                    End If
                Case "NOT"
                    If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "" And TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                        StatusNots = 1
                    Else
                        If StatusNots = -1 Then
                            StatusNots = 0
                        End If
                        If TAItems.TAItemsCollection.Item(i).OwnerPosition = "" Then
                            StatusNots = 0
                        End If
                    End If
            End Select

        Next

        If StatusToos = 0 Or StatusCons = 0 Or StatusNots = 0 Then
            If StatusToos = 0 Then
                funCheckCanBeForwarded = "TOO"
            ElseIf StatusCons = 0 Then
                funCheckCanBeForwarded = "CON"
            ElseIf StatusNots = 0 Then
                funCheckCanBeForwarded = "NOT"
            End If
        Else
            funCheckCanBeForwarded = "YES"
        End If

    End Function

#End Region

#Region " SAVE-like procedures "

    Public Function ForwardToRealization(nDBSystem As String) As Integer 'Returns result of process 1 = forwarded to realization, 0 = no 'CON' position detected, -1 'TOO' position detedte, -2 'CON' position detected, -3 'NOT' position detected, -4 error

        'Variables
        Dim ForwardResult As Integer
        Dim CheckCanBeForwarded As String = ""

        If _IsNew = True Then

            ForwardResult = 0

        Else

            'Checking if task is ready to forwarding
            CheckCanBeForwarded = funCheckCanBeForwarded()

            'Checking if task is ready to forwarding
            If CheckCanBeForwarded <> "YES" Then

                Select Case CheckCanBeForwarded
                    Case "TOO"
                        ForwardResult = -1
                    Case "CON"
                        ForwardResult = -2
                    Case "NOT"
                        ForwardResult = -3
                    Case "ERR"
                        ForwardResult = -4
                End Select

            Else

                'Task can be forwarded to realization

                'Options depends on status:
                'Status = 1 - forward task to realization (by Earth)
                'Status = 1 and BackToEarth = 1 - back to realization
                If _SequenceActual = 1 Then

                    Select Case _Status

                        Case "Project"

                            'Adding a date and user stamp
                            _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " Forwarded to realization by: " & frmZALVINIA.ZALVINIA.User.UserSignature

                            'Setting status to status = 2
                            _Status = "In progress"
                            _SequenceActual = 2

                            'Private mode behaviour
                            If _IsPrivate = True Then

                                Dim PanelEvent As New clsInfoPanelEvent

                                PanelEvent.TimeStamp = Date.Now
                                PanelEvent.VesselName = TAVessel.VesselName
                                PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                PanelEvent.EventName = "Task to report"
                                PanelEvent.EventDescription = _TANumber & " - " & _Title & " - received to realization."
                                PanelEvent.EventItemStamp = _ItemStamp

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                        PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                    End If
                                Next
                                PanelEvent.UpdateNew(False, "")

                                PanelEvent = Nothing

                            End If

                            'Mail behaviour
                            If nDBSystem = "Office" Then

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                        If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                'Variables
                                                Dim MailReturn As Integer
                                                Dim MailContent As String
                                                MailContent = _TANumber & " - " & _Title & vbLf & vbLf & "Status: received to realization for: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task generated by: " & _OwnerPositionDisplayed & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                'Single mail sending
                                                MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                Select Case MailReturn
                                                    'Description of MailReturn parameter
                                                    '1 - mail sent
                                                    '0 - no mail address
                                                    '-1 Mail error

                                                    Case 1

                                                    Case 0
                                                        'Showing informational messaage for user for empty mail address in vessel profile
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    Case -1
                                                        'Showing informational messaage for user for tasl emiting error
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                End Select

                                            End If
                                        End If
                                    End If
                                Next

                            End If

                        Case "Returned"

                            'Adding a date and user stamp
                            _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " Back to realization" & frmZALVINIA.ZALVINIA.User.UserSignature

                            'Setting status to status = 2
                            _Status = "In progress"
                            _SequenceActual = 2

                            'Private mode behaviour
                            If _IsPrivate = True Then

                                Dim PanelEvent As New clsInfoPanelEvent

                                PanelEvent.TimeStamp = Date.Now
                                PanelEvent.VesselName = TAVessel.VesselName
                                PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                PanelEvent.EventName = "Task to report"
                                PanelEvent.EventDescription = _TANumber & " - " & _Title & " - received to realization."
                                PanelEvent.EventItemStamp = _ItemStamp

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                        PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                    End If
                                Next
                                PanelEvent.UpdateNew(False, "")

                                PanelEvent = Nothing

                            End If

                            'Mail behaviour
                            If nDBSystem = "Office" Then

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                        If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                'Variables
                                                Dim MailReturn As Integer
                                                Dim MailContent As String
                                                MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: received back to realization for: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task generated by: " & _OwnerPositionDisplayed & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                'Single mail sending
                                                MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                Select Case MailReturn
                                                    'Description of MailReturn parameter
                                                    '1 - mail sent
                                                    '0 - no mail address
                                                    '-1 Mail error

                                                    Case 1

                                                    Case 0
                                                        'Showing informational messaage for user for empty mail address in vessel profile
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    Case -1
                                                        'Showing informational messaage for user for tasl emiting error
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                End Select

                                            End If
                                        End If
                                    End If
                                Next

                            End If

                    End Select

                    'Changing location
                    If _IsPrivate = False Then
                        Select Case nDBSystem
                            Case "Ship"
                                _Location = "Office"
                            Case "Office"
                                _Location = "Ship"
                        End Select
                    End If

                    'Symbol changing procedure for opener one for Ship or Office DB
                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                        Select Case TAItems.TAItemsCollection.Item(i).Type
                            Case "FRM"
                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                            Case "TOO"
                                If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                    TAItems.TAItemsCollection.Item(i).Status = "In progress"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                Else
                                    TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                End If
                            Case "CON"
                                If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                    TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                Else
                                    TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                End If
                            Case "NOT"
                                If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                    TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                Else
                                    TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                    TAItems.TAItemsCollection.Item(i).IsEditable = False
                                End If
                        End Select
                    Next

                End If

                'Invoking ordinary save procedure
                If nDBSystem = "Office" Then
                    ForwardResult = If(Update(nDBSystem, True, "OFO") = 1, 1, -4)
                Else
                    ForwardResult = If(Update(nDBSystem, True, "SFO") = 1, 1, -4)
                End If

            End If

        End If

        Return ForwardResult

    End Function
    Public Function BackToRealization(nDBSystem As String, nSendBackReason As String) As Integer 'Back from Earth

        'Variables
        Dim BackToRealizationResult As Integer
        Dim TasksToosOK As Boolean = True

        'Procedure begins if OWN TOO or TOO SEES exists and all of them are DONE
        If _IsNew = True Then

            BackToRealizationResult = 0

        Else

            If TasksToosOK = True Then

                If TasksToosOK = True Then

                    If _SequenceActual = _SequencesTotal Then

                        Select Case _SequenceActual

                            Case 2
                                'Adding a user stamp with reason
                                _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " - returned to realization with reason:" & vbLf & nSendBackReason & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature

                                'Setting status
                                _Status = "Returned"

                                'Private mode behaviour
                                If _IsPrivate = True Then

                                    Dim PanelEvent As New clsInfoPanelEvent

                                    PanelEvent.TimeStamp = Date.Now
                                    PanelEvent.VesselName = TAVessel.VesselName
                                    PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                    PanelEvent.EventName = "Task to report"
                                    PanelEvent.EventDescription = _TANumber & " - " & _Title & " - returned back to realization."
                                    PanelEvent.EventItemStamp = _ItemStamp

                                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                            PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                        End If
                                    Next
                                    PanelEvent.UpdateNew(False, "")

                                    PanelEvent = Nothing

                                End If

                                'Mail behaviour
                                If nDBSystem = "Office" Then

                                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                            If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                                If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                    'Variables
                                                    Dim MailReturn As Integer
                                                    Dim MailContent As String
                                                    MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to realization by: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task returned by: " & frmZALVINIA.ZALVINIA.User.UserSignature & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                    'Single mail sending
                                                    MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                    Select Case MailReturn
                                                        'Description of MailReturn parameter
                                                        '1 - mail sent
                                                        '0 - no mail address
                                                        '-1 Mail error

                                                        Case 1

                                                        Case 0
                                                            'Showing informational messaage for user for empty mail address in vessel profile
                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                        Case -1
                                                            'Showing informational messaage for user for tasl emiting error
                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    End Select

                                                End If
                                            End If
                                        End If
                                    Next

                                End If

                                'Changing location
                                If _IsPrivate = False Then
                                    Select Case nDBSystem
                                        Case "Ship"
                                            _Location = "Office"
                                        Case "Office"
                                            _Location = "Ship"
                                    End Select
                                End If

                                'Symbol changing procedure for opener one for Ship or Office DB
                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    Select Case TAItems.TAItemsCollection.Item(i).Type
                                        Case "FRM"
                                            TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                            TAItems.TAItemsCollection.Item(i).IsEditable = False
                                        Case "TOO"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "In progress"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                        Case "CON"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                        Case "NOT"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                    End Select
                                Next

                                'Invoking ordinary save procedure
                                If nDBSystem = "Office" Then
                                    BackToRealizationResult = If(Update(nDBSystem, True, "OBR") = 1, 1, -1)
                                Else
                                    BackToRealizationResult = If(Update(nDBSystem, True, "SBR") = 1, 1, -1)
                                End If

                            Case 3

                                'Revert to status 2
                                _SequenceActual = 2

                                'Adding a user stamp with reason
                                _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " - returned to realization with reason:" & vbLf & nSendBackReason & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature

                                'Setting status
                                _Status = "Returned"

                                'Private mode behaviour
                                If _IsPrivate = True Then

                                    Dim PanelEvent As New clsInfoPanelEvent

                                    PanelEvent.TimeStamp = Date.Now
                                    PanelEvent.VesselName = TAVessel.VesselName
                                    PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                    PanelEvent.EventName = "Task to report"
                                    PanelEvent.EventDescription = _TANumber & " - " & _Title & " - returned back to realization."
                                    PanelEvent.EventItemStamp = _ItemStamp

                                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                            PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                        End If
                                    Next
                                    PanelEvent.UpdateNew(False, "")

                                    PanelEvent = Nothing

                                End If

                                'Mail behaviour
                                If nDBSystem = "Office" Then

                                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                                        If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                            If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                                If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                    'Variables
                                                    Dim MailReturn As Integer
                                                    Dim MailContent As String
                                                    MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to realization by: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task returned by: " & frmZALVINIA.ZALVINIA.User.UserSignature & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                    'Single mail sending
                                                    MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                    Select Case MailReturn
                                                        'Description of MailReturn parameter
                                                        '1 - mail sent
                                                        '0 - no mail address
                                                        '-1 Mail error

                                                        Case 1

                                                        Case 0
                                                            'Showing informational messaage for user for empty mail address in vessel profile
                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                        Case -1
                                                            'Showing informational messaage for user for tasl emiting error
                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    End Select

                                                End If
                                            End If
                                        End If
                                    Next

                                End If

                                'Changing location
                                If _IsPrivate = False Then
                                    Select Case nDBSystem
                                        Case "Ship"
                                            _Location = "Office"
                                        Case "Office"
                                            _Location = "Ship"
                                    End Select
                                End If

                                'Symbol changing procedure for opener one for Ship or Office DB
                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    Select Case TAItems.TAItemsCollection.Item(i).Type
                                        Case "FRM"
                                            TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                            TAItems.TAItemsCollection.Item(i).IsEditable = False
                                        Case "TOO"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "In progress"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                        Case "CON"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                        Case "NOT"
                                            If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                                                TAItems.TAItemsCollection.Item(i).Status = "Waiting"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            Else
                                                TAItems.TAItemsCollection.Item(i).Status = "Completed"
                                                TAItems.TAItemsCollection.Item(i).IsEditable = False
                                            End If
                                    End Select
                                Next

                                'Invoking ordinary save procedure
                                If nDBSystem = "Office" Then
                                    BackToRealizationResult = If(Update(nDBSystem, True, "OBR") = 1, 1, -1)
                                Else
                                    BackToRealizationResult = If(Update(nDBSystem, True, "SBR") = 1, 1, -1)
                                End If

                            Case Else

                                'No more options in flow status model
                                BackToRealizationResult = -1

                        End Select

                    Else

                        'Situation when TA was generated on ship, uploaded, then download back from office and again sent back

                        'No stasuses found
                        BackToRealizationResult = -1

                    End If

                End If

            Else

                BackToRealizationResult = -1

            End If

        End If

        Return BackToRealizationResult

    End Function
    Public Function BackToOwner(nDBSystem As String, nSendBackReason As String) As Integer

        'Variables
        Dim BackToOwnerResult As Integer
        Dim TasksToosOK As Boolean = True

        'Procedure begins if OWN TOO or TOO SEES exists and all of them are DONE
        If _IsNew = True Then

            BackToOwnerResult = 0

        Else

            If TasksToosOK = True Then

                If _SequenceActual = 2 Then

                    Select Case _Status

                        Case "In progress"
                            'Additional comment
                            _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " - returned from realization to task owner with reason:" & vbLf & nSendBackReason & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature

                            'Changing status
                            _Status = "Returned"

                            'Revert to status 1
                            _SequenceActual = 1

                            'Private mode behaviour
                            If _IsPrivate = True Then

                                Dim PanelEvent As New clsInfoPanelEvent

                                PanelEvent.TimeStamp = Date.Now
                                PanelEvent.VesselName = TAVessel.VesselName
                                PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                PanelEvent.EventName = "Task to report"
                                PanelEvent.EventDescription = _TANumber & " - " & _Title & " - returned to owner."
                                PanelEvent.EventItemStamp = _ItemStamp

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                        PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                    End If
                                Next
                                PanelEvent.UpdateNew(False, "")

                                PanelEvent = Nothing

                            End If

                            'Mail behaviour
                            If nDBSystem = "Office" Then

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                        If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                'Variables
                                                Dim MailReturn As Integer
                                                Dim MailContent As String
                                                MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to verify by: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task returned by: " & frmZALVINIA.ZALVINIA.User.UserSignature & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                'Single mail sending
                                                MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                Select Case MailReturn
                                                    'Description of MailReturn parameter
                                                    '1 - mail sent
                                                    '0 - no mail address
                                                    '-1 Mail error

                                                    Case 1

                                                    Case 0
                                                        'Showing informational messaage for user for empty mail address in vessel profile
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    Case -1
                                                        'Showing informational messaage for user for tasl emiting error
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                End Select

                                            End If
                                        End If
                                    End If
                                Next

                            End If

                        Case "Returned"
                            'Additional comment
                            Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " - returned from completion to task owner with reason:" & vbLf & nSendBackReason & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature

                            'Changing status
                            _Status = "Returned"

                            'Revert to status 1
                            _SequenceActual = 1

                            'Private mode behaviour
                            If _IsPrivate = True Then

                                Dim PanelEvent As New clsInfoPanelEvent

                                PanelEvent.TimeStamp = Date.Now
                                PanelEvent.VesselName = TAVessel.VesselName
                                PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                PanelEvent.EventName = "Task to report"
                                PanelEvent.EventDescription = _TANumber & " - " & _Title & " - returned to owner."
                                PanelEvent.EventItemStamp = _ItemStamp

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                        PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                    End If
                                Next
                                PanelEvent.UpdateNew(False, "")

                                PanelEvent = Nothing

                            End If

                            'Mail behaviour
                            If nDBSystem = "Office" Then

                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                        If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                            If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                'Variables
                                                Dim MailReturn As Integer
                                                Dim MailContent As String
                                                MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: returned to verify by: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & vbLf & vbLf & "Task returned by: " & frmZALVINIA.ZALVINIA.User.UserSignature & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                'Single mail sending
                                                MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                Select Case MailReturn
                                                    'Description of MailReturn parameter
                                                    '1 - mail sent
                                                    '0 - no mail address
                                                    '-1 Mail error

                                                    Case 1

                                                    Case 0
                                                        'Showing informational messaage for user for empty mail address in vessel profile
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                    Case -1
                                                        'Showing informational messaage for user for tasl emiting error
                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                End Select

                                            End If
                                        End If
                                    End If
                                Next

                            End If

                    End Select

                    'Changing location
                    If _IsPrivate = False Then
                        Select Case nDBSystem
                            Case "Ship"
                                _Location = "Office"
                            Case "Office"
                                _Location = "Ship"
                        End Select
                    End If

                    'Symbol changing procedure for opener one for Ship or Office DB
                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                        If TAItems.TAItemsCollection.Item(i).OwnerPosition <> "XX" Then
                            TAItems.TAItemsCollection.Item(i).Status = "Project"
                            TAItems.TAItemsCollection.Item(i).IsEditable = False
                        Else
                            TAItems.TAItemsCollection.Item(i).Status = "Completed"
                            TAItems.TAItemsCollection.Item(i).IsEditable = False
                        End If
                    Next

                    'Invoking ordinary save procedure
                    If nDBSystem = "Office" Then
                        BackToOwnerResult = If(Update(nDBSystem, True, "OBO") = 1, 1, -1)
                    Else
                        BackToOwnerResult = If(Update(nDBSystem, True, "SBO") = 1, 1, -1)
                    End If

                End If

            Else

                BackToOwnerResult = -1

            End If

        End If

        Return BackToOwnerResult

    End Function

#End Region

#Region " CRUD Methods "

    Private Sub procFixSequencesTotal()
        'Both procedures have "XX" parameter asigned while task is not forwarded by owner (to prevent blocking on Ship side !!!)

        If TAItems.TAItemsCollection.Count = 0 Then
            _SequencesTotal = 0
        Else
            'Variables
            Dim i As Integer
            Dim SUM_Frm As Integer = 0
            Dim SUM_Too As Integer = 0
            Dim SUM_Con As Integer = 0

            For i = 0 To TAItems.TAItemsCollection.Count - 1

                Select Case TAItems.TAItemsCollection.Item(i).Type

                    Case "FRM"

                        'TOO is taken into calculations always - all seq are emitted independentaly and asyncronous by ship (as for sequ 2)

                        SUM_Frm = 1

                    Case "TOO"

                        SUM_Too = 1

                    Case "CON"

                        'If "Complete" must to wait when all CON will ready to complete # If someone will order this task by mail for ex.
                        SUM_Con = 1

                End Select
            Next

            'Output
            _SequencesTotal = SUM_Frm + SUM_Too + SUM_Con

        End If

    End Sub
    Private Sub procFixInvolved()

        'NOTE ! - the common solution (+ CON or NOT) - On list most of common contacs, but only one master user is sticking already in a header proc while Earth is not forwarded does not affect, on Outlook you see only one person but all task is involved with him/her and affects his/her desktop !!!  After all A then H flag emited to many users)

        If TAItems.TAItemsCollection.Count = 0 Then
            _Involved = ""
        Else
            'Variables
            Dim i As Integer
            _Involved = ""

            For i = 0 To TAItems.TAItemsCollection.Count - 1

                _Involved = _Involved & "+" & TAItems.TAItemsCollection.Item(i).OwnerPosition

            Next

        End If

    End Sub

    Private Function funSendMail(MailAddressToSend As String, MailSubject As String, MailContent As String) As Integer 'Returns 1 =  mail sent, 0 - no mail address, -1 = mail error


        If TAVessel.VoyagerMailAddress <> "" Then

            Try

                Dim smtp = New SmtpClient(TAVessel.VoyagerSMTPServer, 25)
                smtp.Credentials = New Net.NetworkCredential(TAVessel.VoyagerMailLogin, TAVessel.VoyagerMailPassword)
                smtp.EnableSsl = True

                Dim AddressToSend As New System.Net.Mail.MailAddress(MailAddressToSend)

                Dim Mail = New MailMessage()
                Mail.From = New MailAddress(TAVessel.VoyagerMailAddress)
                Mail.To.Add(AddressToSend)

                Mail.IsBodyHtml = False
                Mail.Subject = MailSubject

                Mail.Body = MailContent

                smtp.Send(Mail)
                Mail.Dispose()
                smtp.Dispose()

                Return 1

            Catch ex As Exception

                Return -1

            End Try

        Else

            Return 0

        End If

    End Function
    Public Function Update(nDBSystem As String, EnforceUpdateAll As Boolean, SupportData As String) As Integer

        'Method returns: 1 - success, 0 - error

        'Procedure actions:
        'NEW - calls UpdateNew() method for header
        '      calls UpdateNew() method for linked objects: clsTAItems and clsTAEnclosures
        'DELETE (Global) - calls UpdateDelete() method for header

        '      calls UpdateDelete() method for linked objects: clsTAItems and clsTAEnclosures
        'EDIT - 
        '      calls UpdateEdit() for linked objects only for MyOwner G-object
        '      calls UpdateNew() for linked objects, and UpdateEdit() for Header object for TOO, CON, NOT Question and Father owner (task ORDER)

        Try

            'Iterator
            Dim i As Integer

            Select Case _IsNew
                'MODE NEW ============================================================================
                Case True

                    'Fixing Involved data
                    procFixInvolved()

                    'Adding a new header object
                    If Me.UpdateNew(False, "") = 0 Then Return 0

                    'Fixing IsNew property
                    _IsNew = False

                    'Adding a new child objects - Items
                    For i = 0 To TAItems.TAItemsCollection.Count - 1

                        'Adding an new Items object
                        TAItems.TAItemsCollection.Item(i).UpdateNew(False, "")

                        'Fixing child object relation
                        TAItems.TAItemsCollection.Item(i).IsNew = False

                    Next

                    'Adding a new Enclosures objects
                    For i = 0 To TAEnclosers.TAEnclosersCollection.Count - 1

                        'Adding an new Enclosure object
                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateNew(False, "")

                        'Fixing child object relation
                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = False

                    Next

                    'Adding a new Documents objects
                    For i = 0 To TADocuments.TADocumentsCollection.Count - 1

                        'Addieng an new Documents object
                        TADocuments.TADocumentsCollection.ElementAt(i).Value.UpdateNew(False, "")

                        'Fixing child object relation
                        TADocuments.TADocumentsCollection.ElementAt(i).Value.IsNew = False

                    Next

                    'MODE DELETE ============================================================================
                Case False

                    Select Case _IsDeleted

                        Case True

                            'Fixing Involved data
                            procFixInvolved()

                            'Adding a new object
                            Me.UpdateDelete(False, "")

                            'Log change
                            Call procLogInChangeTAHeader(_ItemStamp, "Task header - deleted.", "-", "-", "1")

                            'Fixing child object relation
                            _IsDeleted = True

                            'Adding a new child objects - Items
                            For i = 0 To TAItems.TAItemsCollection.Count - 1

                                'Updating delete flag for child object
                                TAItems.TAItemsCollection.Item(i).IsDeleted = True

                                'Adding an new Items object
                                TAItems.TAItemsCollection.Item(i).UpdateDelete(False, "")


                            Next

                            'Adding a new child objects - Enclosures
                            For i = 0 To TAEnclosers.TAEnclosersCollection.Count - 1

                                'Updating delete flag for child object
                                TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = True

                                'Adding an new Enclosure object
                                TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateDelete(False, "")


                            Next

                            'Adding a new child objects - Documents
                            For i = 0 To TADocuments.TADocumentsCollection.Count - 1

                                'Updating delete flag for child object
                                TADocuments.TADocumentsCollection.ElementAt(i).Value.IsDeleted = True

                                'Adding an new Document object
                                TADocuments.TADocumentsCollection.ElementAt(i).Value.UpdateDelete(False, "")

                            Next

                            'MODE EDIT ============================================================================
                        Case False

                            'Fixing Involved data
                            procFixInvolved()

                            '''''''''''''''''''''''''''''''''''''
                            '### Seq 2 proc
                            If _SequenceActual = 2 Then

                                'Variables
                                Dim doCheck As Boolean = True
                                Dim TooslastCompletionDate As Date = Date.Today.AddYears(-100)

                                'Is any TOO task NOT completed ?
                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                        If TAItems.TAItemsCollection.Item(i).Status <> "Completed" Then
                                            doCheck = False
                                        Else
                                            'Checking last date of ALL TOO
                                            If TAItems.TAItemsCollection.Item(i).DateType > TooslastCompletionDate Then
                                                TooslastCompletionDate = TAItems.TAItemsCollection.Item(i).DateType
                                            End If
                                        End If
                                    End If
                                Next

                                'Finalizin procedure
                                If doCheck = True Then

                                    Select Case _SequencesTotal

                                        Case 2 'Tasks forwarded from office by FRM not passing via complete status
                                            'Here if all TOOs are already done status also changed to 2 - complete

                                            'Tasks from office to complete automatically with status 3

                                            If _Status <> "Completed" Then

                                                'Adding a complete comment
                                                _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature & " - task completed."

                                                'Changing status
                                                _Status = "Completed"

                                                'Is Completed flag
                                                _IsCompleted = True

                                                'Putting last TOO done date to FRM done date
                                                _DateCompleted = TooslastCompletionDate

                                                'Adding TOO comment if not empty
                                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                    If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                                        If TAItems.TAItemsCollection.Item(i).Comments <> "" Then
                                                            _Comments = _Comments & vbLf & "Comments - " & TAItems.TAItemsCollection.Item(i).CompletedBy & vbLf & TAItems.TAItemsCollection.Item(i).Comments
                                                        End If
                                                    End If
                                                Next

                                                'Dramatic change of save method sub-routine parameter for Earth
                                                If nDBSystem = "Office" Then

                                                    SupportData = "OCO"

                                                    For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                        If TAItems.TAItemsCollection.Item(i).Type = "CON" Or TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                                            If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                                                If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                                    'Variables
                                                                    Dim MailReturn As Integer
                                                                    Dim MailContent As String
                                                                    MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: completed" & vbLf & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                                    'Single mail sending
                                                                    MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                                    Select Case MailReturn
                                                                        'Description of MailReturn parameter
                                                                        '1 - mail sent
                                                                        '0 - no mail address
                                                                        '-1 Mail error

                                                                        Case 1

                                                                        Case 0
                                                                            'Showing informational messaage for user for empty mail address in vessel profile
                                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                                        Case -1
                                                                            'Showing informational messaage for user for tasl emiting error
                                                                            DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                                    End Select

                                                                End If
                                                            End If
                                                        End If
                                                    Next

                                                Else

                                                    'Dramatic change of save method sub-routine parameter for Earth
                                                    SupportData = "SCO"

                                                End If

                                            End If

                                        Case 3 'Tasks from office to realized but not (yet) completed

                                            'Moving to status 3
                                            _SequenceActual = 3

                                            'Adding a complete comment
                                            _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & "- task full executed."

                                            'Changing status
                                            _Status = "Full executed"

                                            'Private mode behaviour
                                            If _IsPrivate = True Then

                                                Dim PanelEvent As New clsInfoPanelEvent

                                                PanelEvent.TimeStamp = Date.Now
                                                PanelEvent.VesselName = TAVessel.VesselName
                                                PanelEvent.VesselIMONo = TAVessel.VesselIMONo
                                                PanelEvent.EventName = "Task to report"
                                                PanelEvent.EventDescription = _TANumber & " - " & _Title & " - realized redy to confirm or/and notify."
                                                PanelEvent.EventItemStamp = _ItemStamp

                                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                    If TAItems.TAItemsCollection.Item(i).Type = "CON" Or TAItems.TAItemsCollection.Item(i).Type = "NOT" Then
                                                        PanelEvent.UsersInterested = PanelEvent.UsersInterested & "+" & TAItems.TAItemsCollection.Item(i).OwnerSignature & TAItems.TAItemsCollection.Item(i).OwnerPosition
                                                    End If
                                                Next
                                                PanelEvent.UpdateNew(False, "")

                                                PanelEvent = Nothing

                                            End If

                                            'Adding TOO comment if not empty
                                            For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                If TAItems.TAItemsCollection.Item(i).Type = "TOO" Then
                                                    If TAItems.TAItemsCollection.Item(i).Comments <> "" Then
                                                        _Comments = _Comments & vbLf & "Comments - " & TAItems.TAItemsCollection.Item(i).CompletedBy & vbLf & TAItems.TAItemsCollection.Item(i).Comments
                                                    End If
                                                End If
                                            Next

                                            'Dramatic change of save method sub-routine parameter for Earth
                                            If nDBSystem = "Office" Then

                                                SupportData = "ORE"

                                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                    If TAItems.TAItemsCollection.Item(i).Type = "CON" Or TAItems.TAItemsCollection.Item(i).Type = "NOT" Then
                                                        If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                                            If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                                'Variables
                                                                Dim MailReturn As Integer
                                                                Dim MailContent As String
                                                                MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: full executed redy to confirm or/and notify by:" & vbLf & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                                'Single mail sending
                                                                MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                                Select Case MailReturn
                                                                    'Description of MailReturn parameter
                                                                    '1 - mail sent
                                                                    '0 - no mail address
                                                                    '-1 Mail error

                                                                    Case 1

                                                                    Case 0
                                                                        'Showing informational messaage for user for empty mail address in vessel profile
                                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                                    Case -1
                                                                        'Showing informational messaage for user for tasl emiting error
                                                                        DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                                End Select

                                                            End If
                                                        End If
                                                    End If
                                                Next

                                            Else

                                                'Dramatic change of save method sub-routine parameter for Earth
                                                SupportData = "SRE"

                                            End If

                                    End Select

                                    If _IsPrivate = False Then

                                        'Fixing location data
                                        Select Case _Count
                                            Case Is < 5000
                                                _Location = "Ship"
                                            Case Is > 5000
                                                _Location = "Office"
                                        End Select

                                    Else

                                        'Location default - Office in priv mode all is headered on offce but activ on vessels


                                    End If

                                End If
                            End If

                            '''''''''''''''''''''''''''''
                            '### Seq 3 proc
                            If _SequenceActual = 3 Then

                                'Variables
                                Dim doCheck As Boolean = True
                                Dim ConsNOTslastCompletionDate As Date = Date.Today.AddYears(-100)

                                'Is any CON or NOT task NOT completed ?
                                For i = 0 To TAItems.TAItemsCollection.Count - 1
                                    If TAItems.TAItemsCollection.Item(i).Type = "CON" Or TAItems.TAItemsCollection.Item(i).Type = "NOT" Then
                                        If TAItems.TAItemsCollection.Item(i).Status <> "Completed" Then
                                            doCheck = False
                                        Else
                                            'Checking last date of ALL CON and NOT
                                            If TAItems.TAItemsCollection.Item(i).DateType > ConsNOTslastCompletionDate Then
                                                ConsNOTslastCompletionDate = TAItems.TAItemsCollection.Item(i).DateType
                                            End If
                                        End If
                                    End If
                                Next

                                'Finalizin procedure
                                If doCheck = True Then
                                    If _Status <> "Completed" Then

                                        'Adding a complete comment
                                        _Comments = _Comments & vbLf & Date.Now.ToShortDateString & " - " & Date.Now.ToShortTimeString & " by: " & frmZALVINIA.ZALVINIA.User.UserSignature & " - task completed."

                                        'Changing status
                                        _Status = "Completed"

                                        'Is Completed flag
                                        _IsCompleted = True

                                        'Putting last CON or NOT done date to FRM done date
                                        _DateCompleted = ConsNOTslastCompletionDate

                                        'Dramatic change of save method sub-routine parameter for Earth and ship for seq 3 and 5
                                        If nDBSystem = "Office" Then

                                            SupportData = "OCO"

                                            For i = 0 To TAItems.TAItemsCollection.Count - 1
                                                If TAItems.TAItemsCollection.Item(i).Type = "CON" Or TAItems.TAItemsCollection.Item(i).Type = "FRM" Then
                                                    If TAItems.TAItemsCollection.Item(i).IsMailNotified = True Then
                                                        If TAItems.TAItemsCollection.Item(i).MailAddress <> "" Then
                                                            'Variables
                                                            Dim MailReturn As Integer
                                                            Dim MailContent As String
                                                            MailContent = "Task: " & _TANumber & " - " & _Title & vbLf & vbLf & "Status: completed" & vbLf & vbLf & "VOYAGER message from: " & TAVessel.VesselName

                                                            'Single mail sending
                                                            MailReturn = funSendMail(TAItems.TAItemsCollection.Item(i).MailAddress, "VOYAGER message - do not respond.", MailContent)

                                                            Select Case MailReturn
                                                                'Description of MailReturn parameter
                                                                '1 - mail sent
                                                                '0 - no mail address
                                                                '-1 Mail error

                                                                Case 1

                                                                Case 0
                                                                    'Showing informational messaage for user for empty mail address in vessel profile
                                                                    DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - no mail address.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                                Case -1
                                                                    'Showing informational messaage for user for tasl emiting error
                                                                    DevExpress.XtraEditors.XtraMessageBox.Show("Mail to task receiver: " & TAItems.TAItemsCollection.Item(i).OwnerPositionDisplayed & " - not delivered - wrong mail address or internet connection error.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                                            End Select

                                                        End If
                                                    End If
                                                End If
                                            Next

                                        Else

                                            'Dramatic change of save method sub-routine parameter for Earth
                                            SupportData = "SCO"

                                        End If

                                    End If

                                    If _IsPrivate = False Then

                                        'Fixing location data
                                        Select Case _Count
                                            Case Is < 5000
                                                _Location = "Ship"
                                            Case Is > 5000
                                                _Location = "Office"
                                        End Select

                                    Else

                                        'Location default - Office in priv mode all is headered on offce but activ on vessels


                                    End If

                                End If
                            End If

                            ''''''''''''''''''''''''''''''''

                            'Updating header object
                            If Me.UpdateEdit(False, "", SupportData) = 0 Then Return 0

                            'In EditMode only items missing (empty) in database are added
                            For i = 0 To TAItems.TAItemsCollection.Count - 1

                                'MODE FRM
                                If TAItems.TAItemsCollection.Item(i).OwnerPosition = TAItems.TAItemsCollection.Item(i).OpenerPosition Then

                                    'Updating delete flag for child object
                                    TAItems.TAItemsCollection.Item(i).UpdateEdit(False, "")

                                    'Procedure to log into database every change from (database) Ghost into (buffor) item
                                    procLogInChangesTAItem(TAItems.TAItemsCollection.Item(i), TAItemsGhosts.TAItemsCollection.Item(i))

                                    'IsNew property set to false
                                    TAItems.TAItemsCollection.Item(i).IsNew = False

                                ElseIf EnforceUpdateAll = True Then

                                    'Updating No FRM child object
                                    TAItems.TAItemsCollection.Item(i).UpdateEdit(False, "")

                                    'Procedure to log into database every change from (database) Ghost into (buffor) item
                                    procLogInChangesTAItem(TAItems.TAItemsCollection.Item(i), TAItemsGhosts.TAItemsCollection.Item(i))

                                    'IsNew property set to false
                                    TAItems.TAItemsCollection.Item(i).IsNew = False

                                ElseIf OwnerPosition = OpenerPosition Then

                                    'Updating No FRM child object
                                    TAItems.TAItemsCollection.Item(i).UpdateEdit(False, "")

                                    'Procedure to log into database every change from (database) Ghost into (buffor) item
                                    procLogInChangesTAItem(TAItems.TAItemsCollection.Item(i), TAItemsGhosts.TAItemsCollection.Item(i))

                                    'IsNew property set to false
                                    TAItems.TAItemsCollection.Item(i).IsNew = False

                                End If

                            Next

                            'Removing obsolete enclosures
                            If EnforceUpdateAll = True Then

                                For i = 0 To TAEnclosers.TAEnclosersCollection.Count - 1

                                    'Transfering new events into database
                                    If TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = True Then

                                        'Updating new child enclosures objects
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateNew(False, "")

                                        'IsNew property set to false
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = False

                                    End If

                                    'Transfering obsolete obects into database
                                    If TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = True Then

                                        'Updating deleted child enclosures objects
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = True
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateDelete(False, "")

                                    Else

                                        'Updating edited child enclosures objects
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateEdit(False, "")

                                        'IsNew property set to false
                                        TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = False

                                    End If

                                Next

                            Else

                                For i = 0 To TAEnclosers.TAEnclosersCollection.Count - 1

                                    'Updating if enclosure owner is opener
                                    If TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.OwnerPosition = _OpenerPosition Then

                                        'Transfering new events into database
                                        If TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = True Then

                                            'Updating new child enclosures objects
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateNew(False, "")

                                            'IsNew property set to false
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = False

                                        End If

                                        'Transfering obsolete obects into database
                                        If TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = True Then

                                            'Updating deleted child enclosures objects
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = True
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateDelete(False, "")

                                        Else

                                            'Updating edited child enclosures objects
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.UpdateEdit(False, "")

                                            'IsNew property set to false
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsNew = False
                                            TAEnclosers.TAEnclosersCollection.ElementAt(i).Value.IsDeleted = False

                                        End If


                                    End If

                                Next

                            End If

                            For i = 0 To TADocuments.TADocumentsCollection.Count - 1

                                'Transfering new events into database
                                If TADocuments.TADocumentsCollection.ElementAt(i).Value.IsNew = True Then

                                    'Updating new child document objects
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.UpdateNew(False, "")

                                    'IsNew property set to false
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.IsNew = False

                                End If

                                'Transfering obsolete obects into database
                                If TADocuments.TADocumentsCollection.ElementAt(i).Value.IsDeleted = True Then

                                    'Updating deleted child document objects
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.IsDeleted = True
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.UpdateDelete(False, "")

                                Else

                                    'Updating edited child document objects
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.UpdateEdit(False, "")

                                    'IsNew property set to false
                                    TADocuments.TADocumentsCollection.ElementAt(i).Value.IsNew = False


                                End If

                            Next

                    End Select
            End Select

            Return 1

        Catch ex As Exception

            Return 0

        End Try

    End Function

    Public Function UpdateNew(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        If _ConnectionString <> "" Then

            'Defining and opening connection with database
            Dim conTA As New SqlConnection(_ConnectionString)

            Dim cmdTA As SqlCommand
            Dim rdrTA As SqlDataReader
            Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            cmdTA = New SqlCommand(sqlselectTA, conTA)
            cmdTA.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try

                conTA.Open()
                rdrTA = cmdTA.ExecuteReader()

                If rdrTA.Read() = False Then

                    'Closing cursor
                    rdrTA.Close()

                    'Inserting new record
                    sqlselectTA = "INSERT INTO TAHeaders VALUES (@ItemStamp, @TaskNumber, @Count, @Status, @Location, @SequenceActual, @IsDeleted, @IsUrgent, @IsPrivate, @IsCompleted, @LayoutNo, @Title, @Description, @Comments, @Involved, @OwnerPosition, @OwnerSignature, @DateCreated, @DateDue, @DateCompleted, @TAH_Clipping)"
                    Dim cmdTAI = New SqlCommand(sqlselectTA, conTA)
                    cmdTAI.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdTAI.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    cmdTAI.Parameters.AddWithValue("@Count", _Count)
                    cmdTAI.Parameters.AddWithValue("@Status", _Status)
                    cmdTAI.Parameters.AddWithValue("@Location", _Location)
                    cmdTAI.Parameters.AddWithValue("@SequenceActual", _SequenceActual)
                    cmdTAI.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    cmdTAI.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    cmdTAI.Parameters.AddWithValue("@IsPrivate", _IsPrivate)
                    cmdTAI.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    cmdTAI.Parameters.AddWithValue("@LayoutNo", _LayoutNo)
                    cmdTAI.Parameters.AddWithValue("@Title", _Title)
                    cmdTAI.Parameters.AddWithValue("@Description", _Description)
                    cmdTAI.Parameters.AddWithValue("@Comments", _Comments)
                    cmdTAI.Parameters.AddWithValue("@Involved", _Involved)
                    cmdTAI.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    cmdTAI.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    cmdTAI.Parameters.AddWithValue("@DateCreated", _DateCreated)
                    cmdTAI.Parameters.AddWithValue("@DateDue", _DateDue)
                    cmdTAI.Parameters.AddWithValue("@DateCompleted", _DateCompleted)
                    cmdTAI.Parameters.AddWithValue("@TAH_Clipping", _Clipping)
                    Dim RetVal As Integer = cmdTAI.ExecuteNonQuery()

                    'Closing connection
                    conTA.Close()

                    'Writing info about event to ExportEvents table
                    Dim UpdateNewEventlogger As New clsExportLogger("_clsExTAHeader", _ItemStamp, "N", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    UpdateNewEventlogger.UpdateNewEntry(IsFromExport)

                    'Returning value
                    Return RetVal

                Else

                    rdrTA.Close()
                    conTA.Close()

                    Return -1

                End If
            Catch ex As Exception
                conTA.Close()

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            Return -4

        End If

    End Function
    Public Function UpdateEdit(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "", Optional SupportData As String = "") As Integer

        If _ConnectionString <> "" Then

            'Defining and opening connection with database
            Dim conTA As New SqlConnection(_ConnectionString)

            Dim cmdTA As SqlCommand
            Dim rdrTA As SqlDataReader
            Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            cmdTA = New SqlCommand(sqlselectTA, conTA)
            cmdTA.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try

                conTA.Open()
                rdrTA = cmdTA.ExecuteReader()

                If rdrTA.Read() = True Then

                    'closing cursor
                    rdrTA.Close()

                    'Updating record
                    sqlselectTA = "UPDATE TAHeaders SET ItemStamp=@ItemStamp, TaskNumber=@TaskNumber, Count=@Count, Status=@Status, Location=@Location, SequenceActual=@SequenceActual, IsUrgent=@IsUrgent, IsPrivate=@IsPrivate, IsCompleted=@IsCompleted, LayoutNo=@LayoutNo, Title=@Title, Description=@Description, Comments=@Comments, Involved=@Involved, OwnerPosition=@OwnerPosition, OwnerSignature=@OwnerSignature, DateCreated=@DateCreated, DateDue=@DateDue, DateCompleted=@DateCompleted, TAH_Clipping=@TAH_Clipping WHERE ItemStamp=@ItemStamp"
                    Dim cmdTAE = New SqlCommand(sqlselectTA, conTA)
                    cmdTAE.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdTAE.Parameters.AddWithValue("@TaskNumber", _TANumber)
                    cmdTAE.Parameters.AddWithValue("@Count", _Count)
                    cmdTAE.Parameters.AddWithValue("@Status", _Status)
                    cmdTAE.Parameters.AddWithValue("@Location", _Location)
                    cmdTAE.Parameters.AddWithValue("@SequenceActual", _SequenceActual)
                    cmdTAE.Parameters.AddWithValue("@IsUrgent", _IsUrgent)
                    cmdTAE.Parameters.AddWithValue("@IsPrivate", _IsPrivate)
                    cmdTAE.Parameters.AddWithValue("@IsCompleted", _IsCompleted)
                    cmdTAE.Parameters.AddWithValue("@LayoutNo", _LayoutNo)
                    cmdTAE.Parameters.AddWithValue("@Title", _Title)
                    cmdTAE.Parameters.AddWithValue("@Description", _Description)
                    cmdTAE.Parameters.AddWithValue("@Comments", _Comments)
                    cmdTAE.Parameters.AddWithValue("@Involved", _Involved)
                    cmdTAE.Parameters.AddWithValue("@OwnerPosition", _OwnerPosition)
                    cmdTAE.Parameters.AddWithValue("@OwnerSignature", _OwnerSignature)
                    cmdTAE.Parameters.AddWithValue("@DateCreated", _DateCreated)
                    cmdTAE.Parameters.AddWithValue("@DateDue", _DateDue)
                    cmdTAE.Parameters.AddWithValue("@DateCompleted", _DateCompleted)
                    cmdTAE.Parameters.AddWithValue("@TAH_Clipping", _Clipping)
                    Dim RetVal As Integer = cmdTAE.ExecuteNonQuery()

                    'Closing connection
                    conTA.Close()

                    'Writing info about event to ExportEvents table
                    Dim UpdateNewEventlogger As New clsExportLogger("_clsExTAHeader", _ItemStamp, "E", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, SupportData, SyncFileName, "")
                    UpdateNewEventlogger.UpdateNewEntry(IsFromExport)

                    'Returning value
                    Return RetVal

                Else

                    rdrTA.Close()
                    conTA.Close()

                    Return -2

                End If
            Catch ex As Exception
                conTA.Close()

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            Return -4

        End If

    End Function
    Public Function UpdateDelete(Optional IsFromExport As Boolean = False, Optional SyncFileName As String = "") As Integer

        'SEE CAREFULLY !!! UpdateDelete like UpdateEdit saving method invoke allways from Update method for clsTAHeader class loop


        If _ConnectionString <> "" Then

            'Defining and opening connection with database
            Dim conTA As New SqlConnection(_ConnectionString)

            Dim cmdTA As SqlCommand
            Dim rdrTA As SqlDataReader
            Dim sqlselectTA As String = "SELECT * FROM TAHeaders WHERE ItemStamp=@ItemStamp"
            cmdTA = New SqlCommand(sqlselectTA, conTA)
            cmdTA.Parameters.AddWithValue("@ItemStamp", _ItemStamp)

            Try

                conTA.Open()
                rdrTA = cmdTA.ExecuteReader()

                If rdrTA.Read() = True Then

                    'closing cursor
                    rdrTA.Close()

                    'Updating record
                    sqlselectTA = "UPDATE TAHeaders SET IsDeleted=@IsDeleted WHERE ItemStamp=@ItemStamp"
                    Dim cmdTAD = New SqlCommand(sqlselectTA, conTA)
                    _IsDeleted = True
                    cmdTAD.Parameters.AddWithValue("@ItemStamp", _ItemStamp)
                    cmdTAD.Parameters.AddWithValue("@IsDeleted", _IsDeleted)
                    Dim RetVal As Integer = cmdTAD.ExecuteNonQuery()

                    'Closing connection
                    conTA.Close()

                    'Writing info about event to ExportEvents table
                    Dim UpdateDeleteEventlogger As New clsExportLogger("_clsExTAHeader", _ItemStamp, "D", frmZALVINIA.ZALVINIA.DBSystem, _ConnectionString, "", SyncFileName, "")
                    UpdateDeleteEventlogger.UpdateNewEntry(IsFromExport)

                    'Returning value
                    Return RetVal

                Else

                    rdrTA.Close()
                    conTA.Close()

                    Return -3

                End If
            Catch ex As Exception
                conTA.Close()

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        Else

            Return -4

        End If

    End Function

#End Region

#Region " FUN Functions "

    Private Function funFixCount() As Integer

        'Function returns current (new) total number taking account location of data storage

        'Defining connection with database
        If _ConnectionString <> "" Then

            Dim conTA As New SqlConnection(_ConnectionString)

            'Variables
            Dim sqlselectTA As String = ""

            'Fixing database command
            Select Case _Location
                Case "Ship"
                    sqlselectTA = "SELECT Count FROM TAHeaders WHERE Count<5000 ORDER BY Count DESC"
                Case "Office"
                    sqlselectTA = "SELECT Count FROM TAHeaders WHERE Count>5000 ORDER BY Count DESC"
            End Select

            'Executing subcprocedure by cursor
            Dim cmdTAT As SqlCommand
            Dim rdrTAT As SqlDataReader
            cmdTAT = New SqlCommand(sqlselectTA, conTA)
            Try
                conTA.Open()
                rdrTAT = cmdTAT.ExecuteReader()
                Dim IsRead As Boolean = rdrTAT.Read()
                If IsRead Then 'There are already some TAs

                    'Retunring as function value (!!! DO NOT EDIT DO NOT TAKE .net VERSION FOR ERRORR INDICATOR !!!)

                    Select Case _Location
                        Case "Ship"
                            If IsRead Then
                                If rdrTAT("Count") Is DBNull.Value Then
                                    'when Count is null because wrong data input
                                    Return 0
                                Else
                                    'Return last number + 1
                                    Return rdrTAT("Count") + 1
                                End If
                            Else
                                Return 1
                            End If
                        Case "Office"
                            If IsRead Then
                                If rdrTAT("Count") Is DBNull.Value Then
                                    'when Count is null because wrong data input
                                    Return 5000
                                Else
                                    'Returning last number + 1
                                    Return rdrTAT("Count") + 1
                                End If
                            Else
                                Return 5001
                            End If
                    End Select
                Else 'It's the first ta for the first flyt at ship or office

                    Select Case _Location
                        Case "Ship"
                            Return 1
                        Case "Office"
                            Return 5001
                    End Select

                End If

                'Closing cursor and connection
                rdrTAT.Close()
                conTA.Close()
            Catch ex As Exception

                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

                'Closing connection in every case
                conTA.Close()

            End Try
        End If

    End Function
    Private Function funFixNumber(VesselPrefix As String) As String

        'Function returns whole task's formated number depends on location and current count number

        'Variables
        Dim TaskNumber As String = ""
        Select Case _Count.ToString.Length
            Case 0
                TaskNumber = "0000"
            Case 1
                TaskNumber = "000" & _Count.ToString
            Case 2
                TaskNumber = "00" & _Count.ToString
            Case 3
                TaskNumber = "0" & _Count.ToString
            Case 4
                TaskNumber = _Count.ToString
        End Select

        Return VesselPrefix.ToUpper & "-TA-" & TaskNumber

    End Function

    Public Sub FixOwnerPositionDisplayed(nOwnerPositionPrefix As String)

        'Function fullfils Position name in displayed (output) format

        'Checking if there is empty argument sended to procedure
        If (nOwnerPositionPrefix <> "") Then

            'Making sure that there is prepared connection with database
            If VesselsConnectionString <> "" Then

                'Defining and opening connection with database
                Dim conTA As New SqlConnection(VesselsConnectionString)

                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@Prefix", nOwnerPositionPrefix)

                Try

                    conTA.Open()
                    rdrTA = cmdTA.ExecuteReader()

                    If rdrTA.Read() Then

                        If rdrTA("PositionPolish") Is DBNull.Value Then
                            _OwnerPositionDisplayed = "Not found"
                        Else
                            _OwnerPositionDisplayed = rdrTA("PositionPolish").ToString
                        End If

                    Else
                        If nOwnerPositionPrefix = "AD" Then
                            _OwnerPositionDisplayed = "Administrator"
                        Else
                            _OwnerPositionDisplayed = "Not found"
                        End If
                    End If

                    rdrTA.Close()
                    conTA.Close()

                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                _OwnerPositionDisplayed = "Not found"
                Exit Sub

            End If

        Else

            _OwnerPositionDisplayed = "Not found"

        End If

    End Sub
    Private Function funFixOwnerPositionDisplayed(OwnerPositionPrefix As String) As String

        'Function return Polish (displayed) name of owner position


        'Variables
        Dim OwnerPositionDisplayed As String = ""

        'Checking if there is empty argument sended to procedure
        If (OwnerPositionPrefix <> "") Then

            'Making sure that there is prepared connection with database
            If VesselsConnectionString <> "" Then

                'Defining and opening connection with database
                Dim conTA As New SqlConnection(VesselsConnectionString)

                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM Positions WHERE Prefix=@Prefix"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@Prefix", OwnerPositionPrefix)

                Try

                    conTA.Open()
                    rdrTA = cmdTA.ExecuteReader()

                    If rdrTA.Read() Then

                        If rdrTA("PositionPolish") Is DBNull.Value Then
                            OwnerPositionDisplayed = "None"
                        Else
                            OwnerPositionDisplayed = rdrTA("PositionPolish").ToString
                        End If

                    Else
                        If OwnerPositionPrefix = "AD" Then
                            OwnerPositionDisplayed = "Administrator"
                        Else
                            OwnerPositionDisplayed = "None"
                        End If
                    End If

                    rdrTA.Close()
                    conTA.Close()

                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                OwnerPositionDisplayed = "Not found"

            End If

        Else

            OwnerPositionDisplayed = "Not found"

        End If

        Return OwnerPositionDisplayed

    End Function
    Public Sub FixOwnerPositionPrefix(nOwnerPositionName As String)


        'Function gets owner position name argument and returns position prefix



        'Checking if there is empty argument sended to procedure
        If (nOwnerPositionName <> "") Then

            'Making sure that there is prepared connection with database
            If VesselsConnectionString <> "" Then

                'Defining and opening connection with database
                Dim conTA As New SqlConnection(VesselsConnectionString)

                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM Positions WHERE PositionPolish=@PositionPolish"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@PositionPolish", nOwnerPositionName)

                Try

                    conTA.Open()
                    rdrTA = cmdTA.ExecuteReader()

                    If rdrTA.Read() Then

                        If rdrTA("Prefix") Is DBNull.Value Then
                            _OwnerPosition = ""
                        Else
                            _OwnerPosition = rdrTA("Prefix").ToString
                        End If

                    Else
                        If nOwnerPositionName = "Administrator" Then
                            _OwnerPosition = "AD"
                        Else
                            _OwnerPosition = ""
                        End If
                    End If

                    rdrTA.Close()
                    conTA.Close()

                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                _OwnerPosition = ""
                Exit Sub

            End If

        Else

            _OwnerPosition = ""

        End If

    End Sub

#End Region

#Region " NEW Functions "

    Public Function NewEnclosure(Optional ExternalItemStamp As String = "") As String

        'Creating new object instance
        'If you want to give a choiced ItemStap (SYNHRO Mode) you have to do by ExternalItemStamp
        Dim TAEnclosure = New clsTAEnclosure(_TANumber, _OpenerPosition, _EnclosersPath, _ConnectionString, _VesselsConnectionString)

        If ExternalItemStamp <> "" Then

            'Fixing ItenStamp parameter noneless (see SYNCHRO format)
            TAEnclosure.ItemStamp = ExternalItemStamp

            'Adding object (instance) to local collection
            TAEnclosers.TAEnclosersCollection.Add(TAEnclosure.ItemStamp, TAEnclosure)

        Else
            'Adding object (instance) to local collection
            TAEnclosers.TAEnclosersCollection.Add(TAEnclosure.ItemStamp, TAEnclosure)

        End If

        'Returning ItemStamp of new object (instance)
        Return TAEnclosure.ItemStamp

    End Function
    Public Function NewDocument(Optional ExternalItemStamp As String = "") As String

        'Creating new object instance
        'If you want to give a choiced ItemStap (SYNHRO Mode) you have to do by ExternalItemStamp
        Dim TADocument = New clsTADocument(_ItemStamp, "", _ConnectionString)

        If ExternalItemStamp <> "" Then

            'Fixing ItenStamp parameter noneless (see SYNCHRO format)
            TADocument.ItemStamp = ExternalItemStamp

            'Adding object (instance) to local collection
            TADocuments.TADocumentsCollection.Add(TADocument.ItemStamp, TADocument)

        Else

            'Adding object (instance) to local collection
            TADocuments.TADocumentsCollection.Add(TADocument.ItemStamp, TADocument)

        End If

        'Returning ItemStamp of new object (instance)

        Return TADocument.ItemStamp

    End Function

#End Region

#Region " SCENARIO methods "

    Private Sub procFixLayoutDetailsByName()

        'Function completes missing details of TA layout (TaskNo, TaskString, Description) based on TaggName

        'Checking if there is empty argument sended to procedure
        If (_LayoutName <> "") Then

            'Making sure that there is prepared connection with database
            If VesselsConnectionString <> "" Then

                'Defining and opening connection with database
                Dim conTA As New SqlConnection(VesselsConnectionString)

                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM TasksLayouts WHERE TaskName=@TaskName"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@TaskName", _LayoutName)

                Try

                    conTA.Open()
                    rdrTA = cmdTA.ExecuteReader()

                    If rdrTA.Read() Then

                        'Completing layout data basedo on TaskName value
                        If rdrTA("TaskNo") Is DBNull.Value Then
                            _LayoutNo = ""
                        Else
                            _LayoutNo = rdrTA("TaskNo").ToString
                        End If

                        If rdrTA("TaskString") Is DBNull.Value Then
                            _LayoutString = ""
                        Else
                            _LayoutString = rdrTA("TaskString").ToString
                        End If

                        If rdrTA("TaskDescription") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = rdrTA("TaskDescription").ToString
                        End If

                    Else

                        'Preparing parameters if no instance found in database
                        _LayoutNo = ""
                        _LayoutString = ""
                        _Description = ""

                    End If

                    rdrTA.Close()
                    conTA.Close()
                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                'Preparing parameters if there is no database connection
                _LayoutNo = ""
                _LayoutString = ""
                _Description = ""
                'Variable IsPrivate will not be automatically changed
                Exit Sub

            End If

        Else

            'Preparing parameters if arguments is empty string
            _LayoutNo = ""
            _LayoutString = ""
            _Description = ""
            'Variable IsPrivate will not be automatically changed

        End If

    End Sub
    Private Sub procFixLayoutDetailsByNumber()

        'Procedure completes missing details of TA layout (TaaskName, TaskString, Description) based on TaskNo

        'Checking if there is empty argument sended to procedure
        If (_LayoutNo <> "") Then

            'Making sure that there is prepared connection with database
            If VesselsConnectionString <> "" Then

                'Defining and opening connection with database
                Dim conTA As New SqlConnection(VesselsConnectionString)

                Dim cmdTA As SqlCommand
                Dim rdrTA As SqlDataReader
                Dim sqlselectTA As String = "SELECT * FROM TasksLayouts WHERE TaskNo=@TaskNo"
                cmdTA = New SqlCommand(sqlselectTA, conTA)
                cmdTA.Parameters.AddWithValue("@TaskNo", _LayoutNo)

                Try

                    conTA.Open()
                    rdrTA = cmdTA.ExecuteReader()

                    If rdrTA.Read() Then

                        'Completing layout data based on TaskNo value
                        If rdrTA("TaskName") Is DBNull.Value Then
                            _LayoutName = ""
                        Else
                            _LayoutName = rdrTA("TaskName").ToString
                        End If

                        If rdrTA("TaskString") Is DBNull.Value Then
                            _LayoutString = ""
                        Else
                            _LayoutString = rdrTA("TaskString").ToString
                        End If

                        If rdrTA("TaskDescription") Is DBNull.Value Then
                            _Description = ""
                        Else
                            _Description = rdrTA("TaskDescription").ToString
                        End If

                    Else

                        'Preparing parameters if no instance found in database
                        _LayoutName = ""
                        _LayoutString = ""
                        _Description = ""

                    End If


                    rdrTA.Close()
                    conTA.Close()

                Catch ex As Exception
                    conTA.Close()

                    'Errors moved to superior level
                    DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End Try

            Else

                'Preparing parameters if there is no database connection
                _LayoutName = ""
                _LayoutString = ""
                _Description = ""
                'Variable IsPrivate will not be automatically changed
                Exit Sub

            End If

        Else

            'Preparing parameters if arguments is empty string
            _LayoutName = ""
            _LayoutString = ""
            _Description = ""

        End If

    End Sub

    Public Function SaveScenario() As String

        '*** Usage NON-P = Non private mode, PRV - private mode

        'Expected returns:
        'Err
        'Success

        Try

            'Protocol variables
            Dim ScenarioProtocol As String = ""

            'Collecting task data to String
            ScenarioProtocol = ScenarioProtocol & Chr(134) & Chr(134) & "LayoutNumber" & Chr(166)
            ScenarioProtocol = ScenarioProtocol & _LayoutNo & Chr(166)
            ScenarioProtocol = ScenarioProtocol & Chr(134) & Chr(134) & "LayoutName" & Chr(166)
            ScenarioProtocol = ScenarioProtocol & _LayoutName & Chr(166)
            ScenarioProtocol = ScenarioProtocol & Chr(134) & Chr(134) & "IsPrivate" & Chr(166)
            If _IsPrivate = True Then
                ScenarioProtocol = ScenarioProtocol & "1" & Chr(166)
            Else
                ScenarioProtocol = ScenarioProtocol & "0" & Chr(166)
            End If
            ScenarioProtocol = ScenarioProtocol & Chr(135) & Chr(135) & "Table" & Chr(166)

            'Collecting T data to String
            For i = 0 To TAItems.TAItemsCollection.Count - 1
                Dim TAItem = TAItems.TAItemsCollection.Item(i)
                'Add new detail to protocol variables ascii-player separator
                ScenarioProtocol = ScenarioProtocol & Chr(135) & TAItem.Type & Chr(166)
                'Escaping ascii-player
                ScenarioProtocol = ScenarioProtocol & TAItem.OwnerPosition & Chr(166)
                ScenarioProtocol = ScenarioProtocol & TAItem.OwnerSignature & Chr(166)
                Select Case TAItem.IsMailNotified
                    Case True
                        ScenarioProtocol = ScenarioProtocol & "1" & Chr(166)
                    Case False
                        ScenarioProtocol = ScenarioProtocol & "0" & Chr(166)
                End Select
                ScenarioProtocol = ScenarioProtocol & TAItem.MailAddress & Chr(166)
                'Releasing instance by removing
                TAItem = Nothing
            Next

            ScenarioProtocol = ScenarioProtocol & Chr(135) & Chr(135) & Chr(135)

            'Returning data
            SaveScenario = ScenarioProtocol

        Catch ex As Exception

            Return "Err"

        End Try

    End Function
    Public Function LoadScenario(ScenarioItemStamp As String) As Integer

        'Expected returns:
        '-1 - Error during loading process
        '0 - no instance found in database - ScenarioItemstamp is NULL or database error (going to procedure, not gone to server)
        '1 - Success

        'Proveiding seach by ItemStamp parameter
        If ScenarioItemStamp <> "" Then

            'Defining instance of object
            Dim TaskScenario = New clsTaskScenario(ScenarioItemStamp, _VesselsConnectionString)

            'Defining search (seek) variable
            Dim ArrList = New ArrayList
            Dim LoadValue As String = ""

            If TaskScenario.ScenarioDetails.Length <> 0 Then

                'Preparing Scenario Details into ArratList
                For i = 0 To TaskScenario.ScenarioDetails.Length - 1
                    'Test for (only) divider
                    If TaskScenario.ScenarioDetails.Substring(i, 1) = Chr(166) Then
                        'Parsing into arraylist
                        ArrList.Add(LoadValue)
                        'Clear parsing variable
                        LoadValue = ""
                        'Test for default
                    Else
                        LoadValue = LoadValue & TaskScenario.ScenarioDetails.Substring(i, 1)
                    End If
                Next
                'Adding lst detail beacouse loop endind definitekly
                ArrList.Add(LoadValue)

                'Sorting the dataargument list and creating document objects
                Try

                    'Clear new documnet varable
                    Dim j As Integer = 0

                    'Loop
                    For i = 0 To ArrList.Count - 1

                        'For handling of Chr(134) Chr(134) - dictionary elements
                        'Test for elem LayoutName
                        If ArrList.Item(i).ToString = Chr(134) & Chr(134) & "LayoutNumber" Then
                            ChangeLayoutByNumber(ArrList.Item(i + 1).ToString)
                        End If
                        'Test for elem LayoutName
                        If ArrList.Item(i).ToString = Chr(134) & Chr(134) & "IsPrivate" Then
                            If ArrList.Item(i + 1).ToString = "1" Then
                                _IsPrivate = True
                            Else
                                _IsPrivate = False
                            End If
                        End If

                        'For handling of detail elements of Chr(135)
                        'Test for elem FRM
                        If ArrList.Item(i).ToString = Chr(135) & "FRM" Then
                            'NOTE !!! In complex data object TAItem anywere but there is always one, and only one, or OWN FRM instance - (as an red error mark contains owners TASS number) The only left  password here to block is, if master Ship user is going to create second FRM instance in TA object detail by changing position name for listeditor for exisitng FRM instance (still have to know password he is not supose to know !!!)
                            TAItems.TAItemsCollection.Item(j).OwnerPosition = ArrList.Item(i + 1).ToString
                            'Fixing displayed function behaviour conditions
                            TAItems.TAItemsCollection.Item(j).OwnerPositionDisplayed = funFixOwnerPositionDisplayed(ArrList.Item(i + 1).ToString)
                            'Other settings depends on task owner
                            TAItems.TAItemsCollection.Item(j).OwnerSignature = ArrList.Item(i + 2).ToString
                            Select Case ArrList.Item(i + 3).ToString
                                Case "0"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = False
                                Case "1"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = True
                                    TAItems.TAItemsCollection.Item(j).MailAddress = ArrList.Item(i + 4).ToString
                            End Select
                            j = j + 1
                        End If

                        'Test for elem TOO
                        If ArrList.Item(i).ToString = Chr(135) & "TOO" Then
                            'Checking the buffortotal count
                            TAItems.TAItemsCollection.Item(j).OwnerPosition = ArrList.Item(i + 1).ToString
                            'Fixing displayed function behaviour conditions
                            TAItems.TAItemsCollection.Item(j).OwnerPositionDisplayed = funFixOwnerPositionDisplayed(ArrList.Item(i + 1).ToString)
                            'Other settings depends on task owner
                            TAItems.TAItemsCollection.Item(j).OwnerSignature = ArrList.Item(i + 2).ToString
                            Select Case ArrList.Item(i + 3).ToString
                                Case "0"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = False
                                Case "1"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = True
                                    TAItems.TAItemsCollection.Item(j).MailAddress = ArrList.Item(i + 4).ToString
                            End Select
                            j = j + 1
                        End If

                        'Test fo elem CON
                        If ArrList.Item(i).ToString = Chr(135) & "CON" Then
                            'Checking the buffortotal count
                            TAItems.TAItemsCollection.Item(j).OwnerPosition = ArrList.Item(i + 1).ToString
                            'Fixing displayed function behaviour conditions
                            TAItems.TAItemsCollection.Item(j).OwnerPositionDisplayed = funFixOwnerPositionDisplayed(ArrList.Item(i + 1).ToString)
                            'Other settings depends on task owner
                            TAItems.TAItemsCollection.Item(j).OwnerSignature = ArrList.Item(i + 2).ToString
                            Select Case ArrList.Item(i + 3).ToString
                                Case "0"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = False
                                Case "1"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = True
                                    TAItems.TAItemsCollection.Item(j).MailAddress = ArrList.Item(i + 4).ToString
                            End Select
                            j = j + 1
                        End If

                        'Test fo elem NOT
                        If ArrList.Item(i).ToString = Chr(135) & "NOT" Then
                            'Checking the buffortotal count
                            TAItems.TAItemsCollection.Item(j).OwnerPosition = ArrList.Item(i + 1).ToString
                            'Fixing displayed function behaviour conditions
                            TAItems.TAItemsCollection.Item(j).OwnerPositionDisplayed = funFixOwnerPositionDisplayed(ArrList.Item(i + 1).ToString)
                            'Other settings depends on task owner
                            TAItems.TAItemsCollection.Item(j).OwnerSignature = ArrList.Item(i + 2).ToString
                            Select Case ArrList.Item(i + 3).ToString
                                Case "0"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = False
                                Case "1"
                                    TAItems.TAItemsCollection.Item(j).IsMailNotified = True
                                    TAItems.TAItemsCollection.Item(j).MailAddress = ArrList.Item(i + 4).ToString
                            End Select
                            j = j + 1

                        End If

                    Next

                    'Returning value as function
                    LoadScenario = 1

                Catch ex As Exception

                    'Errors moved to superior level
                    LoadScenario = -1

                End Try

            Else

                'Returning value as function - no details found
                LoadScenario = 0

            End If

        End If

    End Function

#End Region

#Region " OTHER Procedures "

    Public Sub DisposeMe()

        TAItems.DisposeMe()
        TAItems.Dispose()
        TAItems = Nothing
        TAItemsGhosts.DisposeMe()
        TAItemsGhosts.Dispose()
        TAItemsGhosts = Nothing
        TAEnclosers.DisposeMe()
        TAEnclosers.Dispose()
        TAEnclosers = Nothing
        TAEnclosersGhosts.DisposeMe()
        TAEnclosersGhosts.Dispose()
        TAEnclosersGhosts = Nothing

    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
