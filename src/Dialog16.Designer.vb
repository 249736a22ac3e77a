<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog16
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
        Me.Dialog16Label1 = New System.Windows.Forms.Label()
        Me.Dialog16Label2 = New System.Windows.Forms.Label()
        Me.Dialog16ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog16Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog16Label1
        '
        Me.Dialog16Label1.AutoSize = True
        Me.Dialog16Label1.Location = New System.Drawing.Point(17, 9)
        Me.Dialog16Label1.Name = "Dialog16Label1"
        Me.Dialog16Label1.Size = New System.Drawing.Size(154, 13)
        Me.Dialog16Label1.TabIndex = 0
        Me.Dialog16Label1.Text = "Place the cursor on the top line"
        '
        'Dialog16Label2
        '
        Me.Dialog16Label2.AutoSize = True
        Me.Dialog16Label2.Location = New System.Drawing.Point(31, 22)
        Me.Dialog16Label2.Name = "Dialog16Label2"
        Me.Dialog16Label2.Size = New System.Drawing.Size(135, 13)
        Me.Dialog16Label2.TabIndex = 1
        Me.Dialog16Label2.Text = "of the staff where you want"
        '
        'Dialog16ButtonOk
        '
        Me.Dialog16ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog16ButtonOk.Location = New System.Drawing.Point(66, 64)
        Me.Dialog16ButtonOk.Name = "Dialog16ButtonOk"
        Me.Dialog16ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog16ButtonOk.TabIndex = 2
        Me.Dialog16ButtonOk.Text = "OK"
        Me.Dialog16ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog16Label3
        '
        Me.Dialog16Label3.AutoSize = True
        Me.Dialog16Label3.Location = New System.Drawing.Point(52, 35)
        Me.Dialog16Label3.Name = "Dialog16Label3"
        Me.Dialog16Label3.Size = New System.Drawing.Size(89, 13)
        Me.Dialog16Label3.TabIndex = 3
        Me.Dialog16Label3.Text = "to add the divider"
        '
        'Dialog16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog16Label3)
        Me.Controls.Add(Me.Dialog16ButtonOk)
        Me.Controls.Add(Me.Dialog16Label2)
        Me.Controls.Add(Me.Dialog16Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog16"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog16Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog16Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog16ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog16Label3 As System.Windows.Forms.Label
End Class
