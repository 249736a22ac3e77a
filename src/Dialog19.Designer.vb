<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog19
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
        Me.Dialog19ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog19Label2 = New System.Windows.Forms.Label()
        Me.Dialog19Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog19ButtonOk
        '
        Me.Dialog19ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog19ButtonOk.Location = New System.Drawing.Point(61, 64)
        Me.Dialog19ButtonOk.Name = "Dialog19ButtonOk"
        Me.Dialog19ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog19ButtonOk.TabIndex = 5
        Me.Dialog19ButtonOk.Text = "OK"
        Me.Dialog19ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog19Label2
        '
        Me.Dialog19Label2.AutoSize = True
        Me.Dialog19Label2.Location = New System.Drawing.Point(18, 32)
        Me.Dialog19Label2.Name = "Dialog19Label2"
        Me.Dialog19Label2.Size = New System.Drawing.Size(172, 13)
        Me.Dialog19Label2.TabIndex = 4
        Me.Dialog19Label2.Text = "to add or remove a repeat indicator"
        '
        'Dialog19Label1
        '
        Me.Dialog19Label1.AutoSize = True
        Me.Dialog19Label1.Location = New System.Drawing.Point(13, 9)
        Me.Dialog19Label1.Name = "Dialog19Label1"
        Me.Dialog19Label1.Size = New System.Drawing.Size(183, 13)
        Me.Dialog19Label1.TabIndex = 3
        Me.Dialog19Label1.Text = "You must select the number of strings"
        '
        'Dialog19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog19ButtonOk)
        Me.Controls.Add(Me.Dialog19Label2)
        Me.Controls.Add(Me.Dialog19Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog19"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog19ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog19Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog19Label1 As System.Windows.Forms.Label

End Class
