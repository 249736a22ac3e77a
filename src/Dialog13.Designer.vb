<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog13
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
        Me.Dialog13Label1 = New System.Windows.Forms.Label()
        Me.Dialog13Label2 = New System.Windows.Forms.Label()
        Me.Dialog13ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog13Label1
        '
        Me.Dialog13Label1.AutoSize = True
        Me.Dialog13Label1.Location = New System.Drawing.Point(32, 9)
        Me.Dialog13Label1.Name = "Dialog13Label1"
        Me.Dialog13Label1.Size = New System.Drawing.Size(143, 13)
        Me.Dialog13Label1.TabIndex = 0
        Me.Dialog13Label1.Text = "You must select your number"
        '
        'Dialog13Label2
        '
        Me.Dialog13Label2.AutoSize = True
        Me.Dialog13Label2.Location = New System.Drawing.Point(19, 32)
        Me.Dialog13Label2.Name = "Dialog13Label2"
        Me.Dialog13Label2.Size = New System.Drawing.Size(171, 13)
        Me.Dialog13Label2.TabIndex = 1
        Me.Dialog13Label2.Text = "of strings before removing a divider"
        '
        'Dialog13ButtonOk
        '
        Me.Dialog13ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog13ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog13ButtonOk.Name = "Dialog13ButtonOk"
        Me.Dialog13ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog13ButtonOk.TabIndex = 2
        Me.Dialog13ButtonOk.Text = "OK"
        Me.Dialog13ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog13ButtonOk)
        Me.Controls.Add(Me.Dialog13Label2)
        Me.Controls.Add(Me.Dialog13Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog13"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog13Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog13Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog13ButtonOk As System.Windows.Forms.Button
End Class
