Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports EvvotraFTP

Partial Public Class clsConfigurator
    Implements IDisposable

    Private _ConfigPathFileName As String
    Public Property ConfigPathFileName() As String
        Get
            Return _ConfigPathFileName
        End Get
        Set(ByVal Value As String)
            _ConfigPathFileName = Value
        End Set
    End Property

    Private _ConfigVersion As Integer
    Public Property ConfigVersion() As Integer
        Get
            Return _ConfigVersion
        End Get
        Set(ByVal Value As Integer)
            _ConfigVersion = Value
        End Set
    End Property

    Private _ConfigurationInProgress As Boolean
    Public Property ConfigurationInProgress() As Boolean
        Get
            Return _ConfigurationInProgress
        End Get
        Set(ByVal Value As Boolean)
            _ConfigurationInProgress = Value
        End Set
    End Property

    Private _VesselsConnectionString As String
    Public Property VesselsConnectionString() As String
        Get
            Return _VesselsConnectionString
        End Get
        Set(ByVal Value As String)
            _VesselsConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Keys are the category names set up in the constructor. Setting a value through the indexer
    ''' with a key not already present adds a new entry rather than failing, so callers must use the
    ''' exact, case-sensitive names listed there.
    ''' </summary>
    Public ConfigurationsToSaveSelectedCollection As New SortedList(Of String, Boolean)


    ''' <summary>
    ''' Same sixteen keys as ConfigurationsToSaveSelectedCollection. The two lists are kept
    ''' separately, so saving and loading selections do not affect each other.
    ''' </summary>
    Public ConfigurationsToLoadSelectedCollection As New SortedList(Of String, Boolean)

    'Liste pour contenir les objets Access Details a supprimer
    Public AccessDetailsToDeleteCollection As New SortedList(Of String, clsLevelAccessDetails)
    Public AccessDetailsToLoadCollection As New SortedList(Of String, clsLevelAccessDetails)

    'Liste pour contenir les objets Document Group a supprimer
    Public DocumentsGroupsToDeleteCollection As New SortedList(Of String, clsDocumentGroup)
    Public DocumentsGroupsToLoadCollection As New SortedList(Of String, clsDocumentGroup)

    'Liste pour contenir les objets Document Location a supprimer
    Public DocumentsLocationsToDeleteCollection As New SortedList(Of String, clsDocumentLocation)
    Public DocumentsLocationsToLoadCollection As New SortedList(Of String, clsDocumentLocation)

    'Liste pour contenir les objets Transfer Location a supprimer
    Public TransfersLocationsToDeleteCollection As New SortedList(Of String, clsMATransferLocation)
    Public TransfersLocationsToLoadCollection As New SortedList(Of String, clsMATransferLocation)

    'Liste pour contenir les objets Port a supprimer
    Public PortsToDeleteCollection As New SortedList(Of String, clsPort)
    Public PortsToLoadCollection As New SortedList(Of String, clsPort)

    'Liste pour contenir les objets Position des personnels a supprimer
    Public PositionsToDeleteCollection As New SortedList(Of String, clsPosition)
    Public PositionsToLoadCollection As New SortedList(Of String, clsPosition)

    'Liste pour contenir les objets Tasks Group a supprimer
    Public TasksGroupsToDeleteCollection As New SortedList(Of String, clsTaskGroup)
    Public TasksGroupsToLoadCollection As New SortedList(Of String, clsTaskGroup)

    'Liste pour contenir les objets Tasks Layout a supprimer
    Public TasksLayoutsToDeleteCollection As New SortedList(Of String, clsTaskLayout)
    Public TasksLayoutsToLoadCollection As New SortedList(Of String, clsTaskLayout)

    'Liste pour contenir les objets Tasks Scenario a supprimer
    Public TasksScenariosToDeleteCollection As New SortedList(Of String, clsTaskScenario)
    Public TasksScenariosToLoadCollection As New SortedList(Of String, clsTaskScenario)

    'Liste pour contenir les objets General Department a supprimer
    Public GeneralDepartmentsToDeleteCollection As New SortedList(Of String, clsMAGeneralDepartment)
    Public GeneralDepartmentsToLoadCollection As New SortedList(Of String, clsMAGeneralDepartment)

    'Liste pour contenir les objets Component Type a supprimer
    Public ComponentTypesToDeleteCollection As New SortedList(Of String, clsMAComponentType)
    Public ComponentTypesToLoadCollection As New SortedList(Of String, clsMAComponentType)

    'Liste pour contenir les objets Device a supprimer
    Public DevicesToDeleteCollection As New SortedList(Of String, clsMADevice)
    Public DevicesToLoadCollection As New SortedList(Of String, clsMADevice)

    'Liste pour contenir les objets Automation Code a supprimer
    Public AutomationCodesToDeleteCollection As New SortedList(Of String, clsMAAutomationCode)
    Public AutomationCodesToLoadCollection As New SortedList(Of String, clsMAAutomationCode)

    'Liste pour contenir les objets Unit a supprimer
    Public UnitsToDeleteCollection As New SortedList(Of String, clsMAUnit)
    Public UnitsToLoadCollection As New SortedList(Of String, clsMAUnit)

    'Liste pour contenir les objets Address a supprimer
    Public AddressesToDeleteCollection As New SortedList(Of String, clsMAUnit)
    Public AddressesToLoadCollection As New SortedList(Of String, clsMAUnit)

    'Liste pour contenir les objets Consumable a supprimer
    Public ConsumablesToDeleteCollection As New SortedList(Of String, clsPOConsumable)
    Public ConsumablesToLoadCollection As New SortedList(Of String, clsPOConsumable)

    'Liste pour contenir les objets Consumable Group a supprimer
    Public ConsumableGroupsToDeleteCollection As New SortedList(Of String, clsPOConsumableGroup)
    Public ConsumableGroupsToLoadCollection As New SortedList(Of String, clsPOConsumableGroup)

    Private disposedValue As Boolean = False        ' Pour détecter les appels redondants


    ''' <summary>
    ''' Every category starts unselected for both saving and loading, and the delete lists are
    ''' filled before the object is returned.
    ''' </summary>
    Public Sub New(ByVal VesselsConnectionString As String)
        _ConfigPathFileName = ""
        _ConfigVersion = 0
        _ConfigurationInProgress = False
        _VesselsConnectionString = VesselsConnectionString

        ' SortedList.Add throws on a duplicate key, so each category name may appear only once in
        ' each block. Enumeration follows key order, not the order of these lines.
        With Me.ConfigurationsToSaveSelectedCollection
            .Add("AccessDetails", False)
            .Add("AutomationCodes", False)
            .Add("ComponentTypes", False)
            .Add("ConsumableGroups", False)
            .Add("Consumables", False)
            .Add("Devices", False)
            .Add("DocumentsGroups", False)
            .Add("DocumentsLocations", False)
            .Add("GeneralDepartments", False)
            .Add("Ports", False)
            .Add("Positions", False)
            .Add("TasksGroups", False)
            .Add("TasksLayouts", False)
            .Add("TasksScenarios", False)
            .Add("TransfersLocations", False)
            .Add("Units", False)
        End With

        With Me.ConfigurationsToLoadSelectedCollection
            .Add("AccessDetails", False)
            .Add("AutomationCodes", False)
            .Add("ComponentTypes", False)
            .Add("ConsumableGroups", False)
            .Add("Consumables", False)
            .Add("Devices", False)
            .Add("DocumentsGroups", False)
            .Add("DocumentsLocations", False)
            .Add("GeneralDepartments", False)
            .Add("Ports", False)
            .Add("Positions", False)
            .Add("TasksGroups", False)
            .Add("TasksLayouts", False)
            .Add("TasksScenarios", False)
            .Add("TransfersLocations", False)
            .Add("Units", False)
        End With

        'Met en place la liste contenant les Access Details a supprimer
        Me.procFillAccessDetailsToDeleteCollection()

        'Met en place la liste contenant les Document Group a supprimer
        Me.procFillDocumentsGroupsToDeleteCollection()

        'Met en place la liste contenant les Document Location a supprimer
        Me.procFillDocumentsLocationsToDeleteCollection()

        'Met en place la liste contenant les Transfer Location a supprimer
        Me.procFillTransfersLocationsToDeleteCollection()

        'Met en place la liste contenant les Ports a supprimer
        Me.procFillPortsToDeleteCollection()

        'Met en place la liste contenant les Position des personnels a supprimer
        Me.procFillPositionsToDeleteCollection()

        'Met en place la liste contenant les Tasks Group a supprimer
        Me.procFillTasksGroupsToDeleteCollection()

        'Met en place la liste contenant les Tasks Layout a supprimer
        Me.procFillTasksLayoutsToDeleteCollection()

        'Met en place la liste contenant les Tasks Scenario a supprimer
        Me.procFillTasksScenariosToDeleteCollection()

        'Met en place la liste contenant les General Department a supprimer
        Me.procFillGeneralDepartmentsToDeleteCollection()

        'Met en place la liste contenant les Device Type a supprimer
        Me.procFillComponentTypesToDeleteCollection()

        'Met en place la liste contenant les Device a supprimer
        Me.procFillDevicesToDeleteCollection()

        'Met en place la liste contenant les Automation Code a supprimer
        Me.procFillAutomationCodesToDeleteCollection()

        'Met en place la liste contenant les Unit a supprimer
        Me.procFillUnitsToDeleteCollection()

        'Met en place la liste contenant les Consumable a supprimer
        Me.procFillConsumablesToDeleteCollection()

        'Met en place la liste contenant les Consumable Group a supprimer
        Me.procFillConsumableGroupsToDeleteCollection()

    End Sub

    ''' <summary>
    ''' Returns True only when the connection string is non-empty and the sum of UpdateEditPort
    ''' results equals the number of port items read. If the query returns no rows, both are 0 and
    ''' the result is True.
    ''' </summary>
    Public Function ConvertPortsCodes(ByVal nDatabaseConnectionString As String, ByVal nVesselsConnectionString As String) As Boolean
        Dim tempPortsNamesArray As New ArrayList
        Dim NbrPortsUpdated As Integer = 0

        ' With an empty connection string nothing is read or written, and the function falls
        ' through to return False.
        If nDatabaseConnectionString <> "" Then
            Dim DBConnString As String = nDatabaseConnectionString
            Dim DBConn As New SqlConnection(DBConnString)
            Dim DBCmd As SqlCommand
            Dim DBDtr As SqlDataReader = Nothing
            Dim sSQLQuery As String = ""

            'Get PortsNames From  DRItems
            sSQLQuery = "SELECT ItemStamp FROM DRItems WHERE Type='Port' AND IsDeleted='False' ORDER BY OwnerNumber ASC, Count ASC"
            ' Only non-deleted items of type 'Port' are read, in OwnerNumber then Count order,
            ' which is also the order in which updates are applied.
            DBCmd = New SqlCommand(sSQLQuery, DBConn)
            Try
                DBConn.Open()
                ' The first Read plus the loop adds one clsDRItem per row. No rows leaves the list
                ' empty.
                DBDtr = DBCmd.ExecuteReader()
                'Chargement dans la liste de la collection
                If DBDtr.Read Then
                    tempPortsNamesArray.Add(New clsDRItem(False, DBDtr.Item("ItemStamp").ToString, nDatabaseConnectionString))
                    Do While DBDtr.Read = True
                        tempPortsNamesArray.Add(New clsDRItem(False, DBDtr.Item("ItemStamp").ToString, nDatabaseConnectionString))
                    Loop
                End If
                DBDtr.Close()
                DBConn.Close()
            Catch ex As Exception
                ' The error is shown and the function returns False without updating any item.
                XtraMessageBox.Show(ex.Message.ToString, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Finally
                If DBDtr IsNot Nothing Then DBDtr.Close()
                DBConn.Close()
            End Try

            'On va modifier les CODE LOCODES des PORTS
            For w As Integer = 0 To tempPortsNamesArray.Count - 1
                ' A new clsPort is created for each item, so a lookup from an earlier item is
                ' never reused for the next one.
                Dim clsPortToModifyCode As New clsPort(nVesselsConnectionString)
                Dim _bToUpdate As Boolean = True
                'On selectionne d'abord manu les differents port a migré l'autre regle est le code LoCode du port en lui meme
                Select Case CType(tempPortsNamesArray(w), clsDRItem).PortName
                    Case "Antwerpia"
                        clsPortToModifyCode.LoadByName("Antwerp")
                    Case "Gent"
                        clsPortToModifyCode.LoadByName("Ghent")
                    Case "Lisboa"
                        clsPortToModifyCode.LoadByName("Lisbon")
                    Case "St Pettersburg", "StPetersburg", "Sankt Petersburg"
                        clsPortToModifyCode.LoadByName("Saint Petersburg")
                    Case "Ust Luga"
                        clsPortToModifyCode.LoadByName("Ust-Luga")
                    Case "Vene Balti"
                        clsPortToModifyCode.LoadByName("Vene-Balti")
                    ' The name is already the lookup key here, so _bToUpdate marks the item as not
                    ' coming from the rename table.
                    Case Else
                        clsPortToModifyCode.LoadByName(CType(tempPortsNamesArray(w), clsDRItem).PortName)
                        _bToUpdate = False
                End Select

                ' Items whose lookup leaves PortNameCommon empty are skipped. Nothing is added to
                ' NbrPortsUpdated for them, so the final count cannot match and the function
                ' returns False.
                If clsPortToModifyCode.PortNameCommon <> "" Then
                    ' Items not in the rename table keep the data loaded at read time and are
                    ' written with UpdateEditPort(False).
                    If _bToUpdate = False Then
                        Dim clsDRItemToUpdate As clsDRItem = CType(tempPortsNamesArray(w), clsDRItem)
                        clsDRItemToUpdate.PortName = clsPortToModifyCode.PortNameCommon
                        clsDRItemToUpdate.PortCode = clsPortToModifyCode.PrefixCommon
                        NbrPortsUpdated = NbrPortsUpdated + clsDRItemToUpdate.UpdateEditPort(False)
                        clsDRItemToUpdate = Nothing

                    Else
                        ' Renamed items are reloaded by their ItemStamp before the new name and
                        ' code are set, then written with UpdateEditPort(True). The reload comes
                        ' first so it cannot overwrite the new values.
                        CType(tempPortsNamesArray(w), clsDRItem).LoadByItemStamp(CType(tempPortsNamesArray(w), clsDRItem).ItemStamp, nDatabaseConnectionString)
                        Dim clsDRItemToUpdate As clsDRItem = CType(tempPortsNamesArray(w), clsDRItem)
                        clsDRItemToUpdate.PortName = clsPortToModifyCode.PortNameCommon
                        clsDRItemToUpdate.PortCode = clsPortToModifyCode.PrefixCommon
                        NbrPortsUpdated = NbrPortsUpdated + clsDRItemToUpdate.UpdateEditPort(True)
                        clsDRItemToUpdate = Nothing

                    End If
                End If
            Next

            ' A single item that was skipped or whose update adds less than expected makes the
            ' result False, even if all other items were updated.
            If NbrPortsUpdated = tempPortsNamesArray.Count Then
                Return True
            Else
                Return False
            End If

        End If

        ' Reached only when nDatabaseConnectionString is empty.
        Return False

    End Function

End Class
