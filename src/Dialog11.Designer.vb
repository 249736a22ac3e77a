<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog11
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
        Me.Dialog11ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog11Label1 = New System.Windows.Forms.Label()
        Me.Dialog11Label2 = New System.Windows.Forms.Label()
        Me.Dialog11Label3 = New System.Windows.Forms.Label()
        Me.Dialog11Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog11ButtonOk
        '
        Me.Dialog11ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog11ButtonOk.Location = New System.Drawing.Point(64, 74)
        Me.Dialog11ButtonOk.Name = "Dialog11ButtonOk"
        Me.Dialog11ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog11ButtonOk.TabIndex = 0
        Me.Dialog11ButtonOk.Text = "OK"
        Me.Dialog11ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog11Label1
        '
        Me.Dialog11Label1.AutoSize = True
        Me.Dialog11Label1.Location = New System.Drawing.Point(12, 7)
        Me.Dialog11Label1.Name = "Dialog11Label1"
        Me.Dialog11Label1.Size = New System.Drawing.Size(174, 13)
        Me.Dialog11Label1.TabIndex = 1
        Me.Dialog11Label1.Text = "The tablature sheet you are loading"
        '
        'Dialog11Label2
        '
        Me.Dialog11Label2.AutoSize = True
        Me.Dialog11Label2.Location = New System.Drawing.Point(14, 20)
        Me.Dialog11Label2.Name = "Dialog11Label2"
        Me.Dialog11Label2.Size = New System.Drawing.Size(166, 13)
        Me.Dialog11Label2.TabIndex = 2
        Me.Dialog11Label2.Text = "was created in a newer version of"
        '
        'Dialog11Label3
        '
        Me.Dialog11Label3.AutoSize = True
        Me.Dialog11Label3.Location = New System.Drawing.Point(26, 33)
        Me.Dialog11Label3.Name = "Dialog11Label3"
        Me.Dialog11Label3.Size = New System.Drawing.Size(143, 13)
        Me.Dialog11Label3.TabIndex = 3
        Me.Dialog11Label3.Text = "Tab Writer consider installing"
        '
        'Dialog11Label4
        '
        Me.Dialog11Label4.AutoSize = True
        Me.Dialog11Label4.Location = New System.Drawing.Point(52, 46)
        Me.Dialog11Label4.Name = "Dialog11Label4"
        Me.Dialog11Label4.Size = New System.Drawing.Size(96, 13)
        Me.Dialog11Label4.TabIndex = 4
        Me.Dialog11Label4.Text = "the newest version"
        '
        'Dialog11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog11Label4)
        Me.Controls.Add(Me.Dialog11Label3)
        Me.Controls.Add(Me.Dialog11Label2)
        Me.Controls.Add(Me.Dialog11Label1)
        Me.Controls.Add(Me.Dialog11ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog11"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog11ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog11Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog11Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog11Label3 As System.Windows.Forms.Label
    Friend WithEvents Dialog11Label4 As System.Windows.Forms.Label
End Class
