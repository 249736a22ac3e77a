<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog17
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog17))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Dialog17ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog17ButtonStopShowing = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(477, 250)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'Dialog17ButtonOk
        '
        Me.Dialog17ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Dialog17ButtonOk.Location = New System.Drawing.Point(123, 277)
        Me.Dialog17ButtonOk.Name = "Dialog17ButtonOk"
        Me.Dialog17ButtonOk.Size = New System.Drawing.Size(96, 23)
        Me.Dialog17ButtonOk.TabIndex = 1
        Me.Dialog17ButtonOk.Text = "OK"
        Me.Dialog17ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog17ButtonStopShowing
        '
        Me.Dialog17ButtonStopShowing.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Dialog17ButtonStopShowing.Location = New System.Drawing.Point(287, 277)
        Me.Dialog17ButtonStopShowing.Name = "Dialog17ButtonStopShowing"
        Me.Dialog17ButtonStopShowing.Size = New System.Drawing.Size(96, 23)
        Me.Dialog17ButtonStopShowing.TabIndex = 2
        Me.Dialog17ButtonStopShowing.Text = "Stop Showing"
        Me.Dialog17ButtonStopShowing.UseVisualStyleBackColor = True
        '
        'Dialog17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog17ButtonStopShowing)
        Me.Controls.Add(Me.Dialog17ButtonOk)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Dialog17"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Dialog17ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog17ButtonStopShowing As System.Windows.Forms.Button
End Class
