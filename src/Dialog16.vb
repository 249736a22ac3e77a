''' <summary>
''' Sounds the system beep when the Shown event fires, which happens the first time the dialog is
''' displayed.
''' </summary>
Public Class Dialog16
    Private Sub Dialog16_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub
End Class
