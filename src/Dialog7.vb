''' <summary>
''' Public class that declares no fields, methods or event handlers of its own.
''' </summary>
Public Class Dialog7

End Class
