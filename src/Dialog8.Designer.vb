<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog8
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
        Me.Dialog8Label1 = New System.Windows.Forms.Label()
        Me.Dialog8Label2 = New System.Windows.Forms.Label()
        Me.DialogButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dialog8Label1
        '
        Me.Dialog8Label1.AutoSize = True
        Me.Dialog8Label1.Location = New System.Drawing.Point(23, 9)
        Me.Dialog8Label1.Name = "Dialog8Label1"
        Me.Dialog8Label1.Size = New System.Drawing.Size(157, 13)
        Me.Dialog8Label1.TabIndex = 0
        Me.Dialog8Label1.Text = "You must select a string number"
        '
        'Dialog8Label2
        '
        Me.Dialog8Label2.AutoSize = True
        Me.Dialog8Label2.Location = New System.Drawing.Point(65, 32)
        Me.Dialog8Label2.Name = "Dialog8Label2"
        Me.Dialog8Label2.Size = New System.Drawing.Size(71, 13)
        Me.Dialog8Label2.TabIndex = 1
        Me.Dialog8Label2.Text = "before saving"
        '
        'DialogButtonOk
        '
        Me.DialogButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.DialogButtonOk.Location = New System.Drawing.Point(68, 64)
        Me.DialogButtonOk.Name = "DialogButtonOk"
        Me.DialogButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.DialogButtonOk.TabIndex = 2
        Me.DialogButtonOk.Text = "OK"
        Me.DialogButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.DialogButtonOk)
        Me.Controls.Add(Me.Dialog8Label2)
        Me.Controls.Add(Me.Dialog8Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog8"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog8Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog8Label2 As System.Windows.Forms.Label
    Friend WithEvents DialogButtonOk As System.Windows.Forms.Button
End Class
