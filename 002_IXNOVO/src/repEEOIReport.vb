''' <summary>
''' Declares a public class with no members, adding nothing beyond Object.
''' </summary>
Public Class repEEOIReport

End Class
