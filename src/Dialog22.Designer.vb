<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog22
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
        Me.Dialog22Label3 = New System.Windows.Forms.Label()
        Me.Dialog22ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog22Label2 = New System.Windows.Forms.Label()
        Me.Dialog22Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog22Label3
        '
        Me.Dialog22Label3.AutoSize = True
        Me.Dialog22Label3.Location = New System.Drawing.Point(60, 41)
        Me.Dialog22Label3.Name = "Dialog22Label3"
        Me.Dialog22Label3.Size = New System.Drawing.Size(77, 13)
        Me.Dialog22Label3.TabIndex = 7
        Me.Dialog22Label3.Text = "of the measure"
        '
        'Dialog22ButtonOk
        '
        Me.Dialog22ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog22ButtonOk.Location = New System.Drawing.Point(62, 74)
        Me.Dialog22ButtonOk.Name = "Dialog22ButtonOk"
        Me.Dialog22ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog22ButtonOk.TabIndex = 6
        Me.Dialog22ButtonOk.Text = "OK"
        Me.Dialog22ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog22Label2
        '
        Me.Dialog22Label2.AutoSize = True
        Me.Dialog22Label2.Location = New System.Drawing.Point(24, 28)
        Me.Dialog22Label2.Name = "Dialog22Label2"
        Me.Dialog22Label2.Size = New System.Drawing.Size(149, 13)
        Me.Dialog22Label2.TabIndex = 5
        Me.Dialog22Label2.Text = "of the staff about in the center"
        '
        'Dialog22Label1
        '
        Me.Dialog22Label1.AutoSize = True
        Me.Dialog22Label1.Location = New System.Drawing.Point(24, 15)
        Me.Dialog22Label1.Name = "Dialog22Label1"
        Me.Dialog22Label1.Size = New System.Drawing.Size(154, 13)
        Me.Dialog22Label1.TabIndex = 4
        Me.Dialog22Label1.Text = "Place the cursor on the top line"
        '
        'Dialog22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog22Label3)
        Me.Controls.Add(Me.Dialog22ButtonOk)
        Me.Controls.Add(Me.Dialog22Label2)
        Me.Controls.Add(Me.Dialog22Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog22"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog22Label3 As System.Windows.Forms.Label
    Friend WithEvents Dialog22ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog22Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog22Label1 As System.Windows.Forms.Label
End Class
