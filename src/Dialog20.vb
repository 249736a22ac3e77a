''' <summary>
''' A modal confirmation form that beeps each time it is shown; its two click handlers set
''' DialogResult to OK or Cancel and close, so ShowDialog returns that choice.
''' </summary>
Public Class Dialog20

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog20_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Beep()
    End Sub

End Class
