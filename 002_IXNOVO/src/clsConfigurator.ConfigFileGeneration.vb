' Writes the user's chosen configuration sections to one gzip-compressed binary file at
' _ConfigPathFileName, replacing any file already there. A FileStream is wrapped by a GZipStream
' and then by a BinaryWriter, so every write is compressed before it reaches disk. The file begins
' with the program's major version number. Then, for each section flagged True in
' ConfigurationsToSaveSelectedCollection, it writes every value of the matching ToDelete
' collection as a row of marker-tagged name/value pairs, and it ends with a closing marker. The
' shared _ConfigurationInProgress flag is True only while the method runs.
Option Strict Off
Option Explicit On

Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices
Imports IXNOVO.ZALVINIAFileIO

Partial Public Class clsConfigurator
    Implements IDisposable

#Region "Configuration File Generation"

    ''' <summary>
    ''' Generates the configuration file with all the data selected by the user for saving into the local storage
    ''' </summary>
    ''' <returns>
    ''' 1 - Success
    ''' 0 - Success, no data in file
    ''' -1 Error creating or writing in file
    ''' </returns>
    ''' <remarks></remarks>
    Public Function GenerateConfigurationFile() As Integer
        ' Sits on top of the compression stream, so each Write is compressed. It is the only
        ' stream closed on success, and closing it also closes the GZipStream and the FileStream
        ' beneath it.
        Dim lBinaryWriter As BinaryWriter

        ' Stays True unless at least one row is written from a selected section. It alone decides
        ' whether success returns 1 or 0; the file is written either way.
        Dim lNoDataInFile As Boolean = True
        ' One index reused by every section loop. Each For statement resets it to 0, so no section
        ' depends on where the last loop stopped.
        Dim lCntr As Integer

        ' Declared outside the Try so the Catch can reach it. It is still Nothing there if the
        ' FileStream constructor itself threw, which is why the Catch tests it before closing.
        Dim iStream As System.IO.FileStream
        Dim oStream As System.IO.Compression.GZipStream

        ' Set before any file work. Both the success path and the Catch reset it to False, so the
        ' flag does not stay raised after this method returns.
        _ConfigurationInProgress = True

        ' Any exception from opening, compressing or writing drops into the Catch and becomes the
        ' -1 result. Nothing is rethrown to the caller.
        Try

            'Create zipped file for configuration storage  
            iStream = New System.IO.FileStream(_ConfigPathFileName, System.IO.FileMode.Create)

            ' FileMode.Create truncates an existing file at once, so the old configuration is gone
            ' as soon as this point is reached, even if a later write fails. The GZipStream does
            ' not leave its base stream open, so disposing it also closes iStream.
            oStream = New System.IO.Compression.GZipStream(iStream, System.IO.Compression.CompressionMode.Compress)

            ' BinaryWriter uses UTF-8 by default. Each String Write gets a length prefix, which
            ' lets a reader take every marker, tag and text value back as one whole string with no
            ' separator bytes.
            lBinaryWriter = New BinaryWriter(oStream)

            'avoid loading incompatible configuration files for older program versions 
            lBinaryWriter.Write(My.Application.Info.Version.Major())

#Region "Access Details"

            '=== ACCESS DETAILS ==================================================================
            If ConfigurationsToSaveSelectedCollection("AccessDetails") = True Then

                ' Rows are read by index through ElementAt(lCntr).Value. Only each pair's value is
                ' saved, never its key. An empty collection writes nothing for this section and
                ' leaves lNoDataInFile unchanged.
                For lCntr = 0 To AccessDetailsToDeleteCollection.Count - 1
                    ' Set inside the loop, not when the section is selected. A selected but empty
                    ' section therefore still counts as no data.
                    lNoDataInFile = False
                    ' The section header is two Chr(135) plus the section name. It is repeated for
                    ' every row, not written once per section, so each row can be read with no
                    ' state carried over from the row before. For codes 128 to 255, VB's Chr
                    ' converts through the current ANSI code page, so the marker characters depend
                    ' on that page.
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "AccessDetails")
                    ' Chr(135) then Chr(134) plus "N" opens the row's field list, and it comes
                    ' right after the header in every section. After the fields, three Chr(135)
                    ' close the row.
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    ' Each field is a pair of writes: the tag string (two Chr(134) plus the field
                    ' name), then the value. The tag text, not the property name, is what ends up
                    ' in the file.
                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    ' The value goes through whichever BinaryWriter.Write overload fits its type,
                    ' so the bytes stored depend on the property's type, not on the tag. Changing
                    ' a property's type changes the file layout for that field.
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "AccessKey")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.AccessKey)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "FrameName")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.FrameName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ControlName")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.ControlName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "Description")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.Description)

                    ' L0 through L9 are written as ten separate tagged pairs in a fixed order,
                    ' each with its own tag.
                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L0")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L0)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L1")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L1)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L2")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L2)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L3")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L3)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L4")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L4)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L5")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L5)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L6")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L6)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L7")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L7)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L8")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L8)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "L9")
                    lBinaryWriter.Write(AccessDetailsToDeleteCollection.ElementAt(lCntr).Value.L9)


                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Documents Groups"
            '=== DOCUMENTS GROUPS ==================================================================
            If ConfigurationsToSaveSelectedCollection("DocumentsGroups") = True Then

                ' Same row shape as above with four fields. For two groups: 2 × (header + "N" + 4
                ' tags + 4 values + end marker) = 22 string or value writes in this section.
                For lCntr = 0 To DocumentsGroupsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    ' Each section name is also the key checked in
                    ' ConfigurationsToSaveSelectedCollection just above, so the selection key and
                    ' the header text match for every section.
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "DocumentsGroups")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(DocumentsGroupsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GroupName")
                    lBinaryWriter.Write(DocumentsGroupsToDeleteCollection.ElementAt(lCntr).Value.GroupName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GroupPrefix")
                    lBinaryWriter.Write(DocumentsGroupsToDeleteCollection.ElementAt(lCntr).Value.GroupPrefix)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GroupDescription")
                    lBinaryWriter.Write(DocumentsGroupsToDeleteCollection.ElementAt(lCntr).Value.GroupDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Documents Locations"
            '=== DOCUMENTS LOCATIONS ==================================================================
            If ConfigurationsToSaveSelectedCollection("DocumentsLocations") = True Then

                ' Four fields per row: stamp, name, person in charge and description.
                For lCntr = 0 To DocumentsLocationsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "DocumentsLocations")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(DocumentsLocationsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "LocationName")
                    lBinaryWriter.Write(DocumentsLocationsToDeleteCollection.ElementAt(lCntr).Value.LocationName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "LocationIncharged")
                    lBinaryWriter.Write(DocumentsLocationsToDeleteCollection.ElementAt(lCntr).Value.LocationIncharged)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "LocationDescription")
                    lBinaryWriter.Write(DocumentsLocationsToDeleteCollection.ElementAt(lCntr).Value.LocationDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Transfers Locations"
            '=== TRANSFERS LOCATIONS ==================================================================
            If ConfigurationsToSaveSelectedCollection("TransfersLocations") = True Then

                ' The tags in this section carry a "TRL_" prefix that other sections do not use. A
                ' reader matching "ItemStamp" here would not find it; it has to match
                ' "TRL_ItemStamp".
                For lCntr = 0 To TransfersLocationsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "TransfersLocations")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    ' The tag has the prefix, but the value still comes from the plain ItemStamp
                    ' property.
                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_ItemStamp")
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_IsDeleted")
                    ' IsDeleted is saved with the row. A set deleted flag is stored as a value and
                    ' does not exclude the row.
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.IsDeleted)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_LocationVesselName")
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.LocationVesselName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_LocationVesselDepartment")
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.LocationVesselDepartment)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_Remarks")
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.Remarks)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TRL_DateModified")
                    ' DateModified is stored as the text its ToString() returns, not through a
                    ' typed Write. Its exact form follows whatever formatting applies when the
                    ' file is written.
                    lBinaryWriter.Write(TransfersLocationsToDeleteCollection.ElementAt(lCntr).Value.DateModified.ToString())


                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Ports"
            '=== PORTS ==================================================================
            If ConfigurationsToSaveSelectedCollection("Ports") = True Then

                ' Each of the seven values comes from a property ending in "Common", but the tags
                ' leave that suffix off.
                For lCntr = 0 To PortsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "Ports")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    ' The tag reads "PortName" while the value comes from PortNameCommon. The file
                    ' carries the tag name only.
                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "PortName")
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.PortNameCommon)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "PortCountry")
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.PortCountryCommon)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "Prefix")
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.PrefixCommon)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsEUPort")
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.IsEUPortCommon)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsEUPortToDate")
                    ' IsEUPortToDate is written through its own type's overload, while
                    ' EUPortToDate below is turned into text first, so the two are encoded
                    ' differently.
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.IsEUPortToDateCommon)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "EUPortToDate")
                    ' Converted with ToString() before writing, the same way as the DateModified
                    ' fields, so its stored text follows the formatting in effect at save time.
                    lBinaryWriter.Write(PortsToDeleteCollection.ElementAt(lCntr).Value.EUPortToDateCommon.ToString())


                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Positions"
            '=== POSITIONS ==================================================================
            If ConfigurationsToSaveSelectedCollection("Positions") = True Then

                ' Four fields per row. The two position values are written under their own
                ' separate tags.
                For lCntr = 0 To PositionsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "Positions")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(PositionsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "PositionPolish")
                    lBinaryWriter.Write(PositionsToDeleteCollection.ElementAt(lCntr).Value.PositionPolish)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "PositionEnglish")
                    lBinaryWriter.Write(PositionsToDeleteCollection.ElementAt(lCntr).Value.PositionEnglish)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "Prefix")
                    lBinaryWriter.Write(PositionsToDeleteCollection.ElementAt(lCntr).Value.Prefix)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Tasks Groups"
            '=== TASKS GROUPS ==================================================================
            If ConfigurationsToSaveSelectedCollection("TasksGroups") = True Then

                ' The field tags here are the same as in the Tasks Layouts section apart from
                ' TaskString. Only the header name tells the two kinds of row apart.
                For lCntr = 0 To TasksGroupsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "TasksGroups")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(TasksGroupsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskNo")
                    ' TaskNo is written through the overload for its own type, so a numeric TaskNo
                    ' is stored in binary, not as text.
                    lBinaryWriter.Write(TasksGroupsToDeleteCollection.ElementAt(lCntr).Value.TaskNo)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskName")
                    lBinaryWriter.Write(TasksGroupsToDeleteCollection.ElementAt(lCntr).Value.TaskName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskDescription")
                    lBinaryWriter.Write(TasksGroupsToDeleteCollection.ElementAt(lCntr).Value.TaskDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Tasks Layouts"
            '=== TASKS LAYOUTS ==================================================================
            If ConfigurationsToSaveSelectedCollection("TasksLayouts") = True Then

                ' Uses the same first four tags as Tasks Groups plus a TaskString field, giving
                ' five tagged pairs per row.
                For lCntr = 0 To TasksLayoutsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "TasksLayouts")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(TasksLayoutsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskNo")
                    lBinaryWriter.Write(TasksLayoutsToDeleteCollection.ElementAt(lCntr).Value.TaskNo)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskName")
                    lBinaryWriter.Write(TasksLayoutsToDeleteCollection.ElementAt(lCntr).Value.TaskName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskDescription")
                    lBinaryWriter.Write(TasksLayoutsToDeleteCollection.ElementAt(lCntr).Value.TaskDescription)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "TaskString")
                    lBinaryWriter.Write(TasksLayoutsToDeleteCollection.ElementAt(lCntr).Value.TaskString)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Tasks Scenarios"
            '=== TASKS SCENARIOS ==================================================================
            If ConfigurationsToSaveSelectedCollection("TasksScenarios") = True Then

                ' Three text-like fields after the stamp. ScenarioDetails is written as one value,
                ' however much it holds.
                For lCntr = 0 To TasksScenariosToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "TasksScenarios")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(TasksScenariosToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ScenarioName")
                    lBinaryWriter.Write(TasksScenariosToDeleteCollection.ElementAt(lCntr).Value.ScenarioName)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ScenarioDescription")
                    lBinaryWriter.Write(TasksScenariosToDeleteCollection.ElementAt(lCntr).Value.ScenarioDescription)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ScenarioDetails")
                    lBinaryWriter.Write(TasksScenariosToDeleteCollection.ElementAt(lCntr).Value.ScenarioDetails)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "General Departments"
            '=== GENERAL DEPARTMENTS ==================================================================
            If ConfigurationsToSaveSelectedCollection("GeneralDepartments") = True Then

                ' Four fields after the stamp. The tag spellings, including
                ' "GeneralDepartmentLeter", are copied exactly into the file, so any lookup by tag
                ' has to use the same spelling.
                For lCntr = 0 To GeneralDepartmentsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "GeneralDepartments")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(GeneralDepartmentsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GeneralDepartmentTitle")
                    lBinaryWriter.Write(GeneralDepartmentsToDeleteCollection.ElementAt(lCntr).Value.GeneralDepartmentTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GeneralDepartmentLeter")
                    lBinaryWriter.Write(GeneralDepartmentsToDeleteCollection.ElementAt(lCntr).Value.GeneralDepartmentLeter)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "CompanyDepartment")
                    lBinaryWriter.Write(GeneralDepartmentsToDeleteCollection.ElementAt(lCntr).Value.CompanyDepartment)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GeneralDepartmentDescription")
                    lBinaryWriter.Write(GeneralDepartmentsToDeleteCollection.ElementAt(lCntr).Value.GeneralDepartmentDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Component Types"
            '=== COMPONENT TYPES ==================================================================
            If ConfigurationsToSaveSelectedCollection("ComponentTypes") = True Then

                ' IsReportRequired is the one field here written through the overload for its own
                ' type rather than as text, assuming the other properties are strings.
                For lCntr = 0 To ComponentTypesToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "ComponentTypes")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(ComponentTypesToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ComponentTypeTitle")
                    lBinaryWriter.Write(ComponentTypesToDeleteCollection.ElementAt(lCntr).Value.ComponentTypeTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ComponentTypeDescription")
                    lBinaryWriter.Write(ComponentTypesToDeleteCollection.ElementAt(lCntr).Value.ComponentTypeDescription)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsReportRequired")
                    lBinaryWriter.Write(ComponentTypesToDeleteCollection.ElementAt(lCntr).Value.IsReportRequired)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Devices"
            '=== DEVICES ==================================================================
            If ConfigurationsToSaveSelectedCollection("Devices") = True Then

                ' Like Automation Codes and Units, each row carries an IsDeleted value right after
                ' the stamp, so rows are saved whatever that flag holds.
                For lCntr = 0 To DevicesToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "Devices")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(DevicesToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsDeleted")
                    lBinaryWriter.Write(DevicesToDeleteCollection.ElementAt(lCntr).Value.IsDeleted)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "DeviceTitle")
                    lBinaryWriter.Write(DevicesToDeleteCollection.ElementAt(lCntr).Value.DeviceTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "DeviceDescription")
                    lBinaryWriter.Write(DevicesToDeleteCollection.ElementAt(lCntr).Value.DeviceDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Automation Codes"
            '=== AUTOMATION CODES ==================================================================
            If ConfigurationsToSaveSelectedCollection("AutomationCodes") = True Then

                ' Same four-field shape as Devices: stamp, IsDeleted, code and description.
                For lCntr = 0 To AutomationCodesToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "AutomationCodes")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(AutomationCodesToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsDeleted")
                    lBinaryWriter.Write(AutomationCodesToDeleteCollection.ElementAt(lCntr).Value.IsDeleted)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "AutomationCode")
                    lBinaryWriter.Write(AutomationCodesToDeleteCollection.ElementAt(lCntr).Value.AutomationCode)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "AutomationCodeDescription")
                    lBinaryWriter.Write(AutomationCodesToDeleteCollection.ElementAt(lCntr).Value.AutomationCodeDescription)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Units"
            '=== UNITS ==================================================================
            If ConfigurationsToSaveSelectedCollection("Units") = True Then

                ' Six fields per row. DateModified is the only one turned into text before
                ' writing.
                For lCntr = 0 To UnitsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "Units")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsDeleted")
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.IsDeleted)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitTitle")
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.UnitTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitTitleEng")
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.UnitTitleEng)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitDescription")
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.UnitDescription)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "DateModified")
                    ' Same ToString() treatment as the other dates, so its stored form follows the
                    ' formatting in effect at save time.
                    lBinaryWriter.Write(UnitsToDeleteCollection.ElementAt(lCntr).Value.DateModified.ToString())

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Consumables"
            '=== CONSUMABLES ==================================================================
            If ConfigurationsToSaveSelectedCollection("Consumables") = True Then

                ' The widest row after Access Details: nine tagged values, covering two flags, a
                ' number, a title, remarks, a unit stamp, a price and a currency.
                For lCntr = 0 To ConsumablesToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "Consumables")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsOrderReasonRequired")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.IsOrderReasonRequired)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "IsOriginalConsumable")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.IsOriginalConsumable)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ConsumableNumber")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.ConsumableNumber)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ConsumableTitle")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.ConsumableTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "Remarks")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.Remarks)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitItemStamp")
                    ' UnitItemStamp is written as a plain value. Nothing here checks whether a
                    ' matching unit row is also saved in the same file.
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.UnitItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitPrice")
                    ' UnitPrice is written through the overload for its declared type, so the byte
                    ' width in the file follows that type.
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.UnitPrice)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "UnitPriceCurrency")
                    lBinaryWriter.Write(ConsumablesToDeleteCollection.ElementAt(lCntr).Value.UnitPriceCurrency)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Consumable Groups"
            '=== CONSUMABLE GROUPS ==================================================================
            If ConfigurationsToSaveSelectedCollection("ConsumableGroups") = True Then

                ' Four fields per row. GroupNumber is written through the overload for its own
                ' type, like TaskNo.
                For lCntr = 0 To ConsumableGroupsToDeleteCollection.Count - 1
                    lNoDataInFile = False
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + "ConsumableGroups")
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(134)) + "N")


                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "ItemStamp")
                    lBinaryWriter.Write(ConsumableGroupsToDeleteCollection.ElementAt(lCntr).Value.ItemStamp)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GroupNumber")
                    lBinaryWriter.Write(ConsumableGroupsToDeleteCollection.ElementAt(lCntr).Value.GroupNumber)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "GroupTitle")
                    lBinaryWriter.Write(ConsumableGroupsToDeleteCollection.ElementAt(lCntr).Value.GroupTitle)

                    lBinaryWriter.Write(CStr(Chr(134)) + CStr(Chr(134)) + "Remarks")
                    lBinaryWriter.Write(ConsumableGroupsToDeleteCollection.ElementAt(lCntr).Value.Remarks)

                    'End of row and datatable
                    lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

                Next lCntr

            End If


#End Region

#Region "Write the file"
            'End of datatables delimiter
            lBinaryWriter.Write(CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)) + CStr(Chr(135)))

            ' Closing the writer flushes it and lets the GZipStream write its final compressed
            ' block and trailer before the FileStream closes. The file is a complete gzip stream
            ' only after this call.
            lBinaryWriter.Close()
            ' Cleared only after the file is closed, so the flag stays True until the data is
            ' finished on disk.
            _ConfigurationInProgress = False

            ' Assigning to the function name sets the return value. A 0 still leaves a valid file
            ' holding the version and the end-of-tables marker.
            If lNoDataInFile = False Then
                GenerateConfigurationFile = 1 'success
            Else
                GenerateConfigurationFile = 0 'success - no data in file
            End If
#End Region

        Catch ex As Exception
            ' Only the FileStream is closed here. Data still held in the GZipStream or the
            ' BinaryWriter is never flushed, so the file on disk may be an incomplete compressed
            ' stream.
            If iStream IsNot Nothing Then
                Try
                    ' The close is wrapped in its own empty Try so that a second error while
                    ' closing cannot escape and replace the -1 result.
                    iStream.Close()
                Catch
                End Try
            End If
            ' Cleared here as well, so a failed run leaves the shared flag False, just as a
            ' successful one does.
            _ConfigurationInProgress = False
            ' -1 covers every failure after the flag is raised, whether it came from opening the
            ' file, from a section lookup, or from reading a row's values.
            GenerateConfigurationFile = -1
        End Try

    End Function




#End Region


End Class
