<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog4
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
        Me.Dialog4Label1 = New System.Windows.Forms.Label()
        Me.Dialog4TextBox = New System.Windows.Forms.TextBox()
        Me.Dialog4ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog4ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog4Label1
        '
        Me.Dialog4Label1.AutoSize = True
        Me.Dialog4Label1.Location = New System.Drawing.Point(12, 9)
        Me.Dialog4Label1.Name = "Dialog4Label1"
        Me.Dialog4Label1.Size = New System.Drawing.Size(178, 13)
        Me.Dialog4Label1.TabIndex = 0
        Me.Dialog4Label1.Text = "Number of blank lines to add"
        '
        'Dialog4TextBox
        '
        Me.Dialog4TextBox.Location = New System.Drawing.Point(15, 38)
        Me.Dialog4TextBox.Name = "Dialog4TextBox"
        Me.Dialog4TextBox.Size = New System.Drawing.Size(172, 20)
        Me.Dialog4TextBox.TabIndex = 1
        '
        'Dialog4ButtonOk
        '
        Me.Dialog4ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog4ButtonOk.Location = New System.Drawing.Point(15, 74)
        Me.Dialog4ButtonOk.Name = "Dialog4ButtonOk"
        Me.Dialog4ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog4ButtonOk.TabIndex = 2
        Me.Dialog4ButtonOk.Text = "OK"
        Me.Dialog4ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog4ButtonCancel
        '
        Me.Dialog4ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dialog4ButtonCancel.Location = New System.Drawing.Point(101, 74)
        Me.Dialog4ButtonCancel.Name = "Dialog4ButtonCancel"
        Me.Dialog4ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.Dialog4ButtonCancel.TabIndex = 3
        Me.Dialog4ButtonCancel.Text = "Cancel"
        Me.Dialog4ButtonCancel.UseVisualStyleBackColor = True
        '
        'Dialog4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog4ButtonCancel)
        Me.Controls.Add(Me.Dialog4ButtonOk)
        Me.Controls.Add(Me.Dialog4TextBox)
        Me.Controls.Add(Me.Dialog4Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog4"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog4Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog4TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Dialog4ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog4ButtonCancel As System.Windows.Forms.Button
End Class
