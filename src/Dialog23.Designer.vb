<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog23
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
        Me.Dialog23Label3 = New System.Windows.Forms.Label()
        Me.Dialog23ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog23Label2 = New System.Windows.Forms.Label()
        Me.Dialog23Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog23Label3
        '
        Me.Dialog23Label3.AutoSize = True
        Me.Dialog23Label3.Location = New System.Drawing.Point(24, 39)
        Me.Dialog23Label3.Name = "Dialog23Label3"
        Me.Dialog23Label3.Size = New System.Drawing.Size(147, 13)
        Me.Dialog23Label3.TabIndex = 11
        Me.Dialog23Label3.Text = "paste of the measure to begin"
        '
        'Dialog23ButtonOk
        '
        Me.Dialog23ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog23ButtonOk.Location = New System.Drawing.Point(62, 72)
        Me.Dialog23ButtonOk.Name = "Dialog23ButtonOk"
        Me.Dialog23ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog23ButtonOk.TabIndex = 10
        Me.Dialog23ButtonOk.Text = "OK"
        Me.Dialog23ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog23Label2
        '
        Me.Dialog23Label2.AutoSize = True
        Me.Dialog23Label2.Location = New System.Drawing.Point(13, 26)
        Me.Dialog23Label2.Name = "Dialog23Label2"
        Me.Dialog23Label2.Size = New System.Drawing.Size(177, 13)
        Me.Dialog23Label2.TabIndex = 9
        Me.Dialog23Label2.Text = "of the staff at the point you want the"
        '
        'Dialog23Label1
        '
        Me.Dialog23Label1.AutoSize = True
        Me.Dialog23Label1.Location = New System.Drawing.Point(24, 13)
        Me.Dialog23Label1.Name = "Dialog23Label1"
        Me.Dialog23Label1.Size = New System.Drawing.Size(154, 13)
        Me.Dialog23Label1.TabIndex = 8
        Me.Dialog23Label1.Text = "Place the cursor on the top line"
        '
        'Dialog23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog23Label3)
        Me.Controls.Add(Me.Dialog23ButtonOk)
        Me.Controls.Add(Me.Dialog23Label2)
        Me.Controls.Add(Me.Dialog23Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog23"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog23Label3 As System.Windows.Forms.Label
    Friend WithEvents Dialog23ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog23Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog23Label1 As System.Windows.Forms.Label
End Class
