''' <summary>
''' A modal prompt that sounds a beep whenever it appears; the OK and Cancel handlers store their
''' DialogResult before closing, letting the caller of ShowDialog read the user's answer.
''' </summary>
Public Class Dialog21

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog21_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Beep()
    End Sub

End Class
