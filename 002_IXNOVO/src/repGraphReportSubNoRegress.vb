''' <summary>
''' Declares a public class whose body here defines no members or base type.
''' </summary>
Public Class repGraphReportSubNoRegress

End Class
