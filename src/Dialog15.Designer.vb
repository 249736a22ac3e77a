<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog15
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
        Me.Dialog15Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Dialog15ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog15Label1
        '
        Me.Dialog15Label1.AutoSize = True
        Me.Dialog15Label1.Location = New System.Drawing.Point(37, 9)
        Me.Dialog15Label1.Name = "Dialog15Label1"
        Me.Dialog15Label1.Size = New System.Drawing.Size(123, 13)
        Me.Dialog15Label1.TabIndex = 0
        Me.Dialog15Label1.Text = "You can not remove any"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "line of the tablature staff"
        '
        'Dialog15ButtonOk
        '
        Me.Dialog15ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog15ButtonOk.Location = New System.Drawing.Point(63, 63)
        Me.Dialog15ButtonOk.Name = "Dialog15ButtonOk"
        Me.Dialog15ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog15ButtonOk.TabIndex = 2
        Me.Dialog15ButtonOk.Text = "OK"
        Me.Dialog15ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog15ButtonOk)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Dialog15Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog15"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog15Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog15ButtonOk As System.Windows.Forms.Button
End Class
