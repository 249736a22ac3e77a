''' <summary>
''' Shown by Add Lines when the caret line is part of a staff; Dialog15 is its twin for Remove Line.
''' </summary>
Public Class Dialog6

End Class
