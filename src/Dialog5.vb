''' <summary>
''' Shown by Add Lines when the count is empty or not a number.
''' </summary>
Public Class Dialog5

End Class
