''' <summary>
''' Beeps when the form is first shown, since Shown fires only once.
''' </summary>
Public Class Dialog14

    Private Sub Dialog14_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub
End Class
