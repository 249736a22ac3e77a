<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog5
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
        Me.Dialog5Label1 = New System.Windows.Forms.Label()
        Me.Dialog5Label2 = New System.Windows.Forms.Label()
        Me.Dialog5ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog5Label1
        '
        Me.Dialog5Label1.AutoSize = True
        Me.Dialog5Label1.Location = New System.Drawing.Point(27, 9)
        Me.Dialog5Label1.Name = "Dialog5Label1"
        Me.Dialog5Label1.Size = New System.Drawing.Size(148, 13)
        Me.Dialog5Label1.TabIndex = 0
        Me.Dialog5Label1.Text = "You must enter the number"
        '
        'Dialog5Label2
        '
        Me.Dialog5Label2.AutoSize = True
        Me.Dialog5Label2.Location = New System.Drawing.Point(45, 32)
        Me.Dialog5Label2.Name = "Dialog5Label2"
        Me.Dialog5Label2.Size = New System.Drawing.Size(112, 13)
        Me.Dialog5Label2.TabIndex = 1
        Me.Dialog5Label2.Text = "of lines to add"
        '
        'Dialog5ButtonOk
        '
        Me.Dialog5ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog5ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog5ButtonOk.Name = "Dialog5ButtonOk"
        Me.Dialog5ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog5ButtonOk.TabIndex = 2
        Me.Dialog5ButtonOk.Text = "OK"
        Me.Dialog5ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog5ButtonOk)
        Me.Controls.Add(Me.Dialog5Label2)
        Me.Controls.Add(Me.Dialog5Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog5Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog5Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog5ButtonOk As System.Windows.Forms.Button
End Class
