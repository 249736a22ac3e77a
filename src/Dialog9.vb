''' <summary>
''' Calls Beep() to sound a tone each time this class's Shown event is raised.
''' </summary>
Public Class Dialog9

    Private Sub Dialog9_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub

End Class
