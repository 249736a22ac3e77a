<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
        Me.AboutBox1LabelName = New System.Windows.Forms.Label()
        Me.AboutBox1LabelVersion = New System.Windows.Forms.Label()
        Me.AboutBox1ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'AboutBox1LabelName
        '
        Me.AboutBox1LabelName.AutoSize = True
        Me.AboutBox1LabelName.Location = New System.Drawing.Point(70, 9)
        Me.AboutBox1LabelName.Name = "AboutBox1LabelName"
        Me.AboutBox1LabelName.Size = New System.Drawing.Size(62, 13)
        Me.AboutBox1LabelName.TabIndex = 0
        Me.AboutBox1LabelName.Text = "Tab Writer"
        '
        'AboutBox1LabelVersion
        '
        Me.AboutBox1LabelVersion.AutoSize = True
        Me.AboutBox1LabelVersion.Location = New System.Drawing.Point(70, 32)
        Me.AboutBox1LabelVersion.Name = "AboutBox1LabelVersion"
        Me.AboutBox1LabelVersion.Size = New System.Drawing.Size(42, 13)
        Me.AboutBox1LabelVersion.TabIndex = 1
        Me.AboutBox1LabelVersion.Text = "Version"
        '
        'AboutBox1ButtonOk
        '
        Me.AboutBox1ButtonOk.Location = New System.Drawing.Point(62, 64)
        Me.AboutBox1ButtonOk.Name = "AboutBox1ButtonOk"
        Me.AboutBox1ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.AboutBox1ButtonOk.TabIndex = 2
        Me.AboutBox1ButtonOk.Text = "OK"
        Me.AboutBox1ButtonOk.UseVisualStyleBackColor = True
        '
        'AboutBox1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(202, 109)
        Me.Controls.Add(Me.AboutBox1ButtonOk)
        Me.Controls.Add(Me.AboutBox1LabelVersion)
        Me.Controls.Add(Me.AboutBox1LabelName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Tab Writer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AboutBox1LabelName As System.Windows.Forms.Label
    Friend WithEvents AboutBox1LabelVersion As System.Windows.Forms.Label
    Friend WithEvents AboutBox1ButtonOk As System.Windows.Forms.Button
End Class
