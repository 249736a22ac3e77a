''' <summary>
''' Shown by New and Set Width when the width is empty, not a number or out of range.
''' </summary>
Public Class Dialog3

End Class
