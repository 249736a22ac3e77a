''' <summary>
''' Shown by Add Divider while an unknown tab is open read only; Dialog13 is its twin for removing one.
''' </summary>
Public Class Dialog10

End Class
