''' <summary>
''' Each routine records OK or Cancel in DialogResult and then closes the form, handing that value
''' back to a ShowDialog caller, and the form beeps once when the Shown event fires.
''' </summary>
Public Class Dialog19

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog19_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub
End Class
