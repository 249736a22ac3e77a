<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog12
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
        Me.Dialog12Label1 = New System.Windows.Forms.Label()
        Me.Dialog12Label2 = New System.Windows.Forms.Label()
        Me.Dialog12ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog12Label1
        '
        Me.Dialog12Label1.AutoSize = True
        Me.Dialog12Label1.Location = New System.Drawing.Point(47, 9)
        Me.Dialog12Label1.Name = "Dialog12Label1"
        Me.Dialog12Label1.Size = New System.Drawing.Size(103, 13)
        Me.Dialog12Label1.TabIndex = 0
        Me.Dialog12Label1.Text = "You can not remove"
        '
        'Dialog12Label2
        '
        Me.Dialog12Label2.AutoSize = True
        Me.Dialog12Label2.Location = New System.Drawing.Point(47, 31)
        Me.Dialog12Label2.Name = "Dialog12Label2"
        Me.Dialog12Label2.Size = New System.Drawing.Size(106, 13)
        Me.Dialog12Label2.TabIndex = 1
        Me.Dialog12Label2.Text = "the first or last divider"
        '
        'Dialog12ButtonOk
        '
        Me.Dialog12ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog12ButtonOk.Location = New System.Drawing.Point(62, 60)
        Me.Dialog12ButtonOk.Name = "Dialog12ButtonOk"
        Me.Dialog12ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog12ButtonOk.TabIndex = 2
        Me.Dialog12ButtonOk.Text = "OK"
        Me.Dialog12ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog12ButtonOk)
        Me.Controls.Add(Me.Dialog12Label2)
        Me.Controls.Add(Me.Dialog12Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog12"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog12Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog12Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog12ButtonOk As System.Windows.Forms.Button
End Class
