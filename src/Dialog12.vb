''' <summary>
''' Plays the system beep once the form first appears on screen.
''' </summary>
Public Class Dialog12

    Private Sub Dialog12_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub

End Class
