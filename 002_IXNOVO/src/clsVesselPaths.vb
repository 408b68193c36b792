''' <summary>
''' Names of the slots of a vessel's path list (clsVessel.VesselPaths.VesselPathCollection), in the
''' order clsVessel adds them. IMPORT_VOYAGER_CREWANDADMIN is the import folder, where the
''' requisition order printouts mailed to the technical manager are written.
''' </summary>
Public Class clsVesselPaths

    Public Enum eVesselPathName As Integer
        NetworkRoot = 0
        Help = 1
        Documents = 2
        Export = 3
        Import = 4
        Temp = 5
        Reports = 6
        Economizer = 7
        IMPORT_VOYAGER_CREWANDADMIN = 4
    End Enum

End Class
