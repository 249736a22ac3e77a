''' <summary>
''' Beeps when first shown, and its OK and Cancel routines each store the matching DialogResult
''' before closing, so code that opened it with ShowDialog can read which one ran.
''' </summary>
Public Class Dialog18
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Dialog18_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Beep()
    End Sub
End Class
