''' <summary>
''' Declares a public class whose body here holds no members or logic.
''' </summary>
Public Class repGraphReportSubBars3DStacked
End Class
