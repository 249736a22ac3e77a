''' <summary>
''' Each showing of this modal dialog plays a beep; its handlers record OK or Cancel in DialogResult
''' and then close the form, which ends ShowDialog with that value.
''' </summary>
Public Class Dialog22

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog22_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Beep()
    End Sub

End Class
