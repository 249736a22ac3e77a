<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog6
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
        Me.Dialog6Label1 = New System.Windows.Forms.Label()
        Me.Dialog6Label2 = New System.Windows.Forms.Label()
        Me.Dialog6ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog6Label1
        '
        Me.Dialog6Label1.AutoSize = True
        Me.Dialog6Label1.Location = New System.Drawing.Point(33, 9)
        Me.Dialog6Label1.Name = "Dialog6Label1"
        Me.Dialog6Label1.Size = New System.Drawing.Size(136, 13)
        Me.Dialog6Label1.TabIndex = 0
        Me.Dialog6Label1.Text = "You can not add lines"
        '
        'Dialog6Label2
        '
        Me.Dialog6Label2.AutoSize = True
        Me.Dialog6Label2.Location = New System.Drawing.Point(27, 32)
        Me.Dialog6Label2.Name = "Dialog6Label2"
        Me.Dialog6Label2.Size = New System.Drawing.Size(148, 13)
        Me.Dialog6Label2.TabIndex = 1
        Me.Dialog6Label2.Text = "inside a tablature staff"
        '
        'Dialog6ButtonOk
        '
        Me.Dialog6ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog6ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.Dialog6ButtonOk.Name = "Dialog6ButtonOk"
        Me.Dialog6ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog6ButtonOk.TabIndex = 2
        Me.Dialog6ButtonOk.Text = "OK"
        Me.Dialog6ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog6ButtonOk)
        Me.Controls.Add(Me.Dialog6Label2)
        Me.Controls.Add(Me.Dialog6Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog6"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog6Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog6Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog6ButtonOk As System.Windows.Forms.Button
End Class
