<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog14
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
        Me.Dialog14Label1 = New System.Windows.Forms.Label()
        Me.Dialog14Label2 = New System.Windows.Forms.Label()
        Me.Dialog14ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog14Label1
        '
        Me.Dialog14Label1.AutoSize = True
        Me.Dialog14Label1.Location = New System.Drawing.Point(40, 9)
        Me.Dialog14Label1.Name = "Dialog14Label1"
        Me.Dialog14Label1.Size = New System.Drawing.Size(121, 13)
        Me.Dialog14Label1.TabIndex = 0
        Me.Dialog14Label1.Text = "You can not remove the"
        '
        'Dialog14Label2
        '
        Me.Dialog14Label2.AutoSize = True
        Me.Dialog14Label2.Location = New System.Drawing.Point(45, 31)
        Me.Dialog14Label2.Name = "Dialog14Label2"
        Me.Dialog14Label2.Size = New System.Drawing.Size(116, 13)
        Me.Dialog14Label2.TabIndex = 1
        Me.Dialog14Label2.Text = "first line of the tablature"
        '
        'Dialog14ButtonOk
        '
        Me.Dialog14ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog14ButtonOk.Location = New System.Drawing.Point(61, 63)
        Me.Dialog14ButtonOk.Name = "Dialog14ButtonOk"
        Me.Dialog14ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog14ButtonOk.TabIndex = 2
        Me.Dialog14ButtonOk.Text = "OK"
        Me.Dialog14ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog14ButtonOk)
        Me.Controls.Add(Me.Dialog14Label2)
        Me.Controls.Add(Me.Dialog14Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog14"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog14Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog14Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog14ButtonOk As System.Windows.Forms.Button
End Class
