''' <summary>
''' Shown modeless from Help > About; OK closes it.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AboutBox1LabelVersion.Text = "Version " & My.Application.Info.Version.ToString(2)
    End Sub

    Private Sub AboutBox1ButtonOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutBox1ButtonOk.Click
        Me.Close()
    End Sub

End Class
