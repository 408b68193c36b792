''' <summary>
''' Declares a public class whose declaration here adds no members.
''' </summary>
Public Class repGraphReport

End Class
