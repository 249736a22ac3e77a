''' <summary>
''' OK hands back the count typed in Dialog4TextBox; Cancel adds no lines.
''' </summary>
Public Class Dialog4

End Class
