<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog9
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
        Me.Dialog9Label1 = New System.Windows.Forms.Label()
        Me.Dialog9Label2 = New System.Windows.Forms.Label()
        Me.Dialog9ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog9Label1
        '
        Me.Dialog9Label1.AutoSize = True
        Me.Dialog9Label1.Location = New System.Drawing.Point(7, 9)
        Me.Dialog9Label1.Name = "Dialog9Label1"
        Me.Dialog9Label1.Size = New System.Drawing.Size(183, 13)
        Me.Dialog9Label1.TabIndex = 0
        Me.Dialog9Label1.Text = "You must select the number of strings"
        '
        'Dialog9Label2
        '
        Me.Dialog9Label2.AutoSize = True
        Me.Dialog9Label2.Location = New System.Drawing.Point(47, 33)
        Me.Dialog9Label2.Name = "Dialog9Label2"
        Me.Dialog9Label2.Size = New System.Drawing.Size(113, 13)
        Me.Dialog9Label2.TabIndex = 1
        Me.Dialog9Label2.Text = "to add a tablature staff"
        '
        'Dialog9ButtonOk
        '
        Me.Dialog9ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog9ButtonOk.Location = New System.Drawing.Point(64, 60)
        Me.Dialog9ButtonOk.Name = "Dialog9ButtonOk"
        Me.Dialog9ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog9ButtonOk.TabIndex = 2
        Me.Dialog9ButtonOk.Text = "OK"
        Me.Dialog9ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog9
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog9ButtonOk)
        Me.Controls.Add(Me.Dialog9Label2)
        Me.Controls.Add(Me.Dialog9Label1)
        Me.Name = "Dialog9"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog9Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog9Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog9ButtonOk As System.Windows.Forms.Button
End Class
