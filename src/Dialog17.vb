''' <summary>
''' Declares the form class with an empty body, so it adds no members or handlers.
''' </summary>
Public Class Dialog17

End Class
