''' <summary>
''' Declares the dialog class with an empty body that adds no fields, methods or handlers.
''' </summary>
Public Class Dialog2

End Class
