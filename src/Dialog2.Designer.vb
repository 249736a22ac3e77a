<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog2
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
        Me.Dialog2Label = New System.Windows.Forms.Label()
        Me.Dialog2ButtonYes = New System.Windows.Forms.Button()
        Me.Dialog2ButtonNo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog2Label
        '
        Me.Dialog2Label.AutoSize = True
        Me.Dialog2Label.Location = New System.Drawing.Point(59, 23)
        Me.Dialog2Label.Name = "Dialog2Label"
        Me.Dialog2Label.Size = New System.Drawing.Size(83, 13)
        Me.Dialog2Label.TabIndex = 0
        Me.Dialog2Label.Text = "Save Changes?"
        '
        'Dialog2ButtonYes
        '
        Me.Dialog2ButtonYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Dialog2ButtonYes.Location = New System.Drawing.Point(12, 65)
        Me.Dialog2ButtonYes.Name = "Dialog2ButtonYes"
        Me.Dialog2ButtonYes.Size = New System.Drawing.Size(75, 23)
        Me.Dialog2ButtonYes.TabIndex = 1
        Me.Dialog2ButtonYes.Text = "Yes"
        Me.Dialog2ButtonYes.UseVisualStyleBackColor = True
        '
        'Dialog2ButtonNo
        '
        Me.Dialog2ButtonNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Dialog2ButtonNo.Location = New System.Drawing.Point(115, 65)
        Me.Dialog2ButtonNo.Name = "Dialog2ButtonNo"
        Me.Dialog2ButtonNo.Size = New System.Drawing.Size(75, 23)
        Me.Dialog2ButtonNo.TabIndex = 2
        Me.Dialog2ButtonNo.Text = "No"
        Me.Dialog2ButtonNo.UseVisualStyleBackColor = True
        '
        'Dialog2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog2ButtonNo)
        Me.Controls.Add(Me.Dialog2ButtonYes)
        Me.Controls.Add(Me.Dialog2Label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog2Label As System.Windows.Forms.Label
    Friend WithEvents Dialog2ButtonYes As System.Windows.Forms.Button
    Friend WithEvents Dialog2ButtonNo As System.Windows.Forms.Button

End Class
