''' <summary>
''' Declares a public class whose body here defines no fields, methods or properties.
''' </summary>
Public Class ctrlMapPositionData

End Class
