''' <summary>
''' Declares the class with no members or event handlers in its body.
''' </summary>
Public Class Dialog11

End Class
