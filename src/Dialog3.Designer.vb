<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog3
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
        Me.Dialog3Label1 = New System.Windows.Forms.Label()
        Me.Dialog3Label2 = New System.Windows.Forms.Label()
        Me.Dialog3ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog3Label1
        '
        Me.Dialog3Label1.AutoSize = True
        Me.Dialog3Label1.Location = New System.Drawing.Point(25, 9)
        Me.Dialog3Label1.Name = "Dialog3Label1"
        Me.Dialog3Label1.Size = New System.Drawing.Size(152, 13)
        Me.Dialog3Label1.TabIndex = 0
        Me.Dialog3Label1.Text = "The staff width must be a"
        '
        'Dialog3Label2
        '
        Me.Dialog3Label2.AutoSize = True
        Me.Dialog3Label2.Location = New System.Drawing.Point(22, 32)
        Me.Dialog3Label2.Name = "Dialog3Label2"
        Me.Dialog3Label2.Size = New System.Drawing.Size(158, 13)
        Me.Dialog3Label2.TabIndex = 1
        Me.Dialog3Label2.Text = "number from 71 to 250"
        '
        'Dialog3ButtonOk
        '
        Me.Dialog3ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog3ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog3ButtonOk.Name = "Dialog3ButtonOk"
        Me.Dialog3ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog3ButtonOk.TabIndex = 2
        Me.Dialog3ButtonOk.Text = "OK"
        Me.Dialog3ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog3ButtonOk)
        Me.Controls.Add(Me.Dialog3Label2)
        Me.Controls.Add(Me.Dialog3Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog3"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog3Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog3Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog3ButtonOk As System.Windows.Forms.Button
End Class
