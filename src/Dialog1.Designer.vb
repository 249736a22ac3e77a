<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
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
        Me.Dialog1Label1 = New System.Windows.Forms.Label()
        Me.Dialog1TextBox = New System.Windows.Forms.TextBox()
        Me.Dialog1ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog1ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog1Label1
        '
        Me.Dialog1Label1.AutoSize = True
        Me.Dialog1Label1.Location = New System.Drawing.Point(12, 9)
        Me.Dialog1Label1.Name = "Dialog1Label1"
        Me.Dialog1Label1.Size = New System.Drawing.Size(178, 13)
        Me.Dialog1Label1.TabIndex = 0
        Me.Dialog1Label1.Text = "Staff width, 71 to 250 characters"
        '
        'Dialog1TextBox
        '
        Me.Dialog1TextBox.Location = New System.Drawing.Point(15, 38)
        Me.Dialog1TextBox.Name = "Dialog1TextBox"
        Me.Dialog1TextBox.Size = New System.Drawing.Size(172, 20)
        Me.Dialog1TextBox.TabIndex = 1
        '
        'Dialog1ButtonOk
        '
        Me.Dialog1ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog1ButtonOk.Location = New System.Drawing.Point(15, 74)
        Me.Dialog1ButtonOk.Name = "Dialog1ButtonOk"
        Me.Dialog1ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog1ButtonOk.TabIndex = 2
        Me.Dialog1ButtonOk.Text = "OK"
        Me.Dialog1ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog1ButtonCancel
        '
        Me.Dialog1ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dialog1ButtonCancel.Location = New System.Drawing.Point(101, 74)
        Me.Dialog1ButtonCancel.Name = "Dialog1ButtonCancel"
        Me.Dialog1ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.Dialog1ButtonCancel.TabIndex = 3
        Me.Dialog1ButtonCancel.Text = "Cancel"
        Me.Dialog1ButtonCancel.UseVisualStyleBackColor = True
        '
        'Dialog1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog1ButtonCancel)
        Me.Controls.Add(Me.Dialog1ButtonOk)
        Me.Controls.Add(Me.Dialog1TextBox)
        Me.Controls.Add(Me.Dialog1Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog1Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Dialog1ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog1ButtonCancel As System.Windows.Forms.Button
End Class
