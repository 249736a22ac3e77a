<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog20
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
        Me.Dialog20Label3 = New System.Windows.Forms.Label()
        Me.Dialog20ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog20Label2 = New System.Windows.Forms.Label()
        Me.Dialog20Label1 = New System.Windows.Forms.Label()
        Me.Dialog20Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog20Label3
        '
        Me.Dialog20Label3.AutoSize = True
        Me.Dialog20Label3.Location = New System.Drawing.Point(61, 31)
        Me.Dialog20Label3.Name = "Dialog20Label3"
        Me.Dialog20Label3.Size = New System.Drawing.Size(98, 13)
        Me.Dialog20Label3.TabIndex = 7
        Me.Dialog20Label3.Text = "to add the indicator"
        '
        'Dialog20ButtonOk
        '
        Me.Dialog20ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog20ButtonOk.Location = New System.Drawing.Point(64, 74)
        Me.Dialog20ButtonOk.Name = "Dialog20ButtonOk"
        Me.Dialog20ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.Dialog20ButtonOk.TabIndex = 6
        Me.Dialog20ButtonOk.Text = "OK"
        Me.Dialog20ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog20Label2
        '
        Me.Dialog20Label2.AutoSize = True
        Me.Dialog20Label2.Location = New System.Drawing.Point(40, 18)
        Me.Dialog20Label2.Name = "Dialog20Label2"
        Me.Dialog20Label2.Size = New System.Drawing.Size(135, 13)
        Me.Dialog20Label2.TabIndex = 5
        Me.Dialog20Label2.Text = "of the staff where you want"
        '
        'Dialog20Label1
        '
        Me.Dialog20Label1.AutoSize = True
        Me.Dialog20Label1.Location = New System.Drawing.Point(26, 5)
        Me.Dialog20Label1.Name = "Dialog20Label1"
        Me.Dialog20Label1.Size = New System.Drawing.Size(154, 13)
        Me.Dialog20Label1.TabIndex = 4
        Me.Dialog20Label1.Text = "Place the cursor on the top line"
        '
        'Dialog20Label4
        '
        Me.Dialog20Label4.AutoSize = True
        Me.Dialog20Label4.Location = New System.Drawing.Point(-2, 44)
        Me.Dialog20Label4.Name = "Dialog20Label4"
        Me.Dialog20Label4.Size = New System.Drawing.Size(205, 13)
        Me.Dialog20Label4.TabIndex = 8
        Me.Dialog20Label4.Text = "2 spaces left or just to the rightr of dividers"
        '
        'Dialog20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog20Label4)
        Me.Controls.Add(Me.Dialog20Label3)
        Me.Controls.Add(Me.Dialog20ButtonOk)
        Me.Controls.Add(Me.Dialog20Label2)
        Me.Controls.Add(Me.Dialog20Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog20"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog20Label3 As System.Windows.Forms.Label
    Friend WithEvents Dialog20ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog20Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog20Label1 As System.Windows.Forms.Label
    Friend WithEvents Dialog20Label4 As System.Windows.Forms.Label
End Class
