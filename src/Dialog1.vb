''' <summary>
''' OK hands back the width typed in Dialog1TextBox; Cancel gives no width.
''' </summary>
Public Class Dialog1

End Class
