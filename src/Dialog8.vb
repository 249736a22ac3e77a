''' <summary>
''' Public class that declares no fields, methods or event handlers of its own.
''' </summary>
Public Class Dialog8

End Class
