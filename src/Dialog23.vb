''' <summary>
''' A beep marks every display of this modal form, while the OK and Cancel handlers assign
''' DialogResult first and close second, so the caller of ShowDialog receives the chosen result.
''' </summary>
Public Class Dialog23

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog23_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Beep()
    End Sub

End Class
