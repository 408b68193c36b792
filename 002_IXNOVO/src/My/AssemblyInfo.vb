' The program's assembly information: My.Application.Info gives it to the About window and the versions overview, and
' its major and minor version to the update check, the station's version and the database version checks. The version
' is the one that the program upgrades the vessel databases to.
<Assembly: System.Reflection.AssemblyTitle("IXNOVO")>
<Assembly: System.Reflection.AssemblyCopyright("Copyright © ZALVINIA 2024")>
<Assembly: System.Reflection.AssemblyVersion("10.1.0.0")>
