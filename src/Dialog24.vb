''' <summary>
''' Shown by Paste Measure when the measure would run over the closing bar of the staff.
''' </summary>
Public Class Dialog24

End Class
