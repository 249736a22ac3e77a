<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog10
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
        Me.Dialog10Label1 = New System.Windows.Forms.Label()
        Me.Dialog10Label2 = New System.Windows.Forms.Label()
        Me.Dialog10ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog10Label1
        '
        Me.Dialog10Label1.AutoSize = True
        Me.Dialog10Label1.Location = New System.Drawing.Point(32, 9)
        Me.Dialog10Label1.Name = "Dialog10Label1"
        Me.Dialog10Label1.Size = New System.Drawing.Size(143, 13)
        Me.Dialog10Label1.TabIndex = 0
        Me.Dialog10Label1.Text = "You must select your number"
        '
        'Dialog10Label2
        '
        Me.Dialog10Label2.AutoSize = True
        Me.Dialog10Label2.Location = New System.Drawing.Point(25, 32)
        Me.Dialog10Label2.Name = "Dialog10Label2"
        Me.Dialog10Label2.Size = New System.Drawing.Size(158, 13)
        Me.Dialog10Label2.TabIndex = 1
        Me.Dialog10Label2.Text = "of strings before adding a divider"
        '
        'Dialog10ButtonOk
        '
        Me.Dialog10ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog10ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog10ButtonOk.Name = "Dialog10ButtonOk"
        Me.Dialog10ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog10ButtonOk.TabIndex = 2
        Me.Dialog10ButtonOk.Text = "OK"
        Me.Dialog10ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog10ButtonOk)
        Me.Controls.Add(Me.Dialog10Label2)
        Me.Controls.Add(Me.Dialog10Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog10"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog10Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog10Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog10ButtonOk As System.Windows.Forms.Button
End Class
