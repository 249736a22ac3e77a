<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog24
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
        Me.Dialog24Label1 = New System.Windows.Forms.Label()
        Me.Dialog24Label2 = New System.Windows.Forms.Label()
        Me.Dialog24ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog24Label1
        '
        Me.Dialog24Label1.AutoSize = True
        Me.Dialog24Label1.Location = New System.Drawing.Point(18, 9)
        Me.Dialog24Label1.Name = "Dialog24Label1"
        Me.Dialog24Label1.Size = New System.Drawing.Size(170, 13)
        Me.Dialog24Label1.TabIndex = 0
        Me.Dialog24Label1.Text = "The copied measure is too long"
        '
        'Dialog24Label2
        '
        Me.Dialog24Label2.AutoSize = True
        Me.Dialog24Label2.Location = New System.Drawing.Point(30, 32)
        Me.Dialog24Label2.Name = "Dialog24Label2"
        Me.Dialog24Label2.Size = New System.Drawing.Size(146, 13)
        Me.Dialog24Label2.TabIndex = 1
        Me.Dialog24Label2.Text = "to paste at this column"
        '
        'Dialog24ButtonOk
        '
        Me.Dialog24ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog24ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog24ButtonOk.Name = "Dialog24ButtonOk"
        Me.Dialog24ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog24ButtonOk.TabIndex = 2
        Me.Dialog24ButtonOk.Text = "OK"
        Me.Dialog24ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog24
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog24ButtonOk)
        Me.Controls.Add(Me.Dialog24Label2)
        Me.Controls.Add(Me.Dialog24Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog24"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog24Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog24Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog24ButtonOk As System.Windows.Forms.Button
End Class
