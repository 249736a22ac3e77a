<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog18
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Dialog18ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog18Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog18ButtonOk
        '
        Me.Dialog18ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog18ButtonOk.Location = New System.Drawing.Point(105, 84)
        Me.Dialog18ButtonOk.Name = "Dialog18ButtonOk"
        Me.Dialog18ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog18ButtonOk.TabIndex = 0
        Me.Dialog18ButtonOk.Text = "Okay"
        Me.Dialog18ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog18Label1
        '
        Me.Dialog18Label1.AutoSize = True
        Me.Dialog18Label1.Location = New System.Drawing.Point(64, 26)
        Me.Dialog18Label1.Name = "Dialog18Label1"
        Me.Dialog18Label1.Size = New System.Drawing.Size(162, 26)
        Me.Dialog18Label1.TabIndex = 1
        Me.Dialog18Label1.Text = "You must select a custom setting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to add a tablat" & _
    "ure staff"
        Me.Dialog18Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dialog18
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 119)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog18Label1)
        Me.Controls.Add(Me.Dialog18ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog18"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog18ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog18Label1 As System.Windows.Forms.Label

End Class
