<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog7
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
        Me.Dialog7Label1 = New System.Windows.Forms.Label()
        Me.Dialog7Label2 = New System.Windows.Forms.Label()
        Me.Dialog7Button1 = New System.Windows.Forms.Button()
        Me.Dialog7Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog7Label1
        '
        Me.Dialog7Label1.AutoSize = True
        Me.Dialog7Label1.Location = New System.Drawing.Point(12, 9)
        Me.Dialog7Label1.Name = "Dialog7Label1"
        Me.Dialog7Label1.Size = New System.Drawing.Size(179, 13)
        Me.Dialog7Label1.TabIndex = 0
        Me.Dialog7Label1.Text = "Unknown tablature has been loaded"
        '
        'Dialog7Label2
        '
        Me.Dialog7Label2.AutoSize = True
        Me.Dialog7Label2.Location = New System.Drawing.Point(22, 33)
        Me.Dialog7Label2.Name = "Dialog7Label2"
        Me.Dialog7Label2.Size = New System.Drawing.Size(155, 13)
        Me.Dialog7Label2.TabIndex = 1
        Me.Dialog7Label2.Text = "select OK to for read only mode"
        '
        'Dialog7Button1
        '
        Me.Dialog7Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog7Button1.Location = New System.Drawing.Point(15, 74)
        Me.Dialog7Button1.Name = "Dialog7Button1"
        Me.Dialog7Button1.Size = New System.Drawing.Size(75, 23)
        Me.Dialog7Button1.TabIndex = 2
        Me.Dialog7Button1.Text = "OK"
        Me.Dialog7Button1.UseVisualStyleBackColor = True
        '
        'Dialog7Button2
        '
        Me.Dialog7Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dialog7Button2.Location = New System.Drawing.Point(101, 74)
        Me.Dialog7Button2.Name = "Dialog7Button2"
        Me.Dialog7Button2.Size = New System.Drawing.Size(75, 23)
        Me.Dialog7Button2.TabIndex = 3
        Me.Dialog7Button2.Text = "Cancel"
        Me.Dialog7Button2.UseVisualStyleBackColor = True
        '
        'Dialog7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog7Button2)
        Me.Controls.Add(Me.Dialog7Button1)
        Me.Controls.Add(Me.Dialog7Label2)
        Me.Controls.Add(Me.Dialog7Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog7"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog7Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog7Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog7Button1 As System.Windows.Forms.Button
    Friend WithEvents Dialog7Button2 As System.Windows.Forms.Button
End Class
