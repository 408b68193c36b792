''' <summary>
''' Outcome of one configuration set in clsConfigurator.ApplyConfiguration. dlgConfigurationManager
''' shows -2 as an error icon, 0 as none and 2 as done.
''' </summary>
Public Enum enuConfigurationResults As Integer
    DoneWithErrors = -2
    NothingToDo = 0
    Done = 2
End Enum

''' <summary>
''' One result per configuration set applied by clsConfigurator.ApplyConfiguration.
''' </summary>
Public Structure structConfigurationResults
    Dim AccessDetailsResult As enuConfigurationResults
    Dim DocumentsGroupsResult As enuConfigurationResults
    Dim DocumentsLocationsResult As enuConfigurationResults
    Dim TransfersLocationsResult As enuConfigurationResults
    Dim PortsResult As enuConfigurationResults
    Dim PositionsResult As enuConfigurationResults
    Dim TasksGroupsResult As enuConfigurationResults
    Dim TasksLayoutsResult As enuConfigurationResults
    Dim TasksScenariosResult As enuConfigurationResults
    Dim GeneralDepartmentsResult As enuConfigurationResults
    Dim ComponentTypesResult As enuConfigurationResults
    Dim DevicesResult As enuConfigurationResults
    Dim AutomationCodesResult As enuConfigurationResults
    Dim UnitsResult As enuConfigurationResults
    Dim ConsumablesResult As enuConfigurationResults
    Dim ConsumableGroupsResult As enuConfigurationResults
End Structure
