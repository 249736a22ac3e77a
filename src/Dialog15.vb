''' <summary>
''' Plays the system beep through the Shown event after the form first appears.
''' </summary>
Public Class Dialog15

    Private Sub Dialog15_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub
End Class
