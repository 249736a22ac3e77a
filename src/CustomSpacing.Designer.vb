<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomSpacing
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
        Me.CustomSpacingOkButton = New System.Windows.Forms.Button()
        Me.CustomSpacingCancelButton = New System.Windows.Forms.Button()
        Me.BlankLinedsAtTopLabel = New System.Windows.Forms.Label()
        Me.BlankLinesBetweenStaffsLabel = New System.Windows.Forms.Label()
        Me.BlankLinesAtTopTextBox = New System.Windows.Forms.TextBox()
        Me.BlankLinesBetweenStaffsTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CustomSpacingOkButton
        '
        Me.CustomSpacingOkButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CustomSpacingOkButton.Location = New System.Drawing.Point(183, 141)
        Me.CustomSpacingOkButton.Name = "CustomSpacingOkButton"
        Me.CustomSpacingOkButton.Size = New System.Drawing.Size(75, 23)
        Me.CustomSpacingOkButton.TabIndex = 0
        Me.CustomSpacingOkButton.Text = "Ok"
        Me.CustomSpacingOkButton.UseVisualStyleBackColor = True
        '
        'CustomSpacingCancelButton
        '
        Me.CustomSpacingCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CustomSpacingCancelButton.Location = New System.Drawing.Point(26, 141)
        Me.CustomSpacingCancelButton.Name = "CustomSpacingCancelButton"
        Me.CustomSpacingCancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CustomSpacingCancelButton.TabIndex = 1
        Me.CustomSpacingCancelButton.Text = "Cancel"
        Me.CustomSpacingCancelButton.UseVisualStyleBackColor = True
        '
        'BlankLinedsAtTopLabel
        '
        Me.BlankLinedsAtTopLabel.AutoSize = True
        Me.BlankLinedsAtTopLabel.Location = New System.Drawing.Point(23, 47)
        Me.BlankLinedsAtTopLabel.Name = "BlankLinedsAtTopLabel"
        Me.BlankLinedsAtTopLabel.Size = New System.Drawing.Size(144, 13)
        Me.BlankLinedsAtTopLabel.TabIndex = 2
        Me.BlankLinedsAtTopLabel.Text = "Blank Lines at Top of Sheets"
        '
        'BlankLinesBetweenStaffsLabel
        '
        Me.BlankLinesBetweenStaffsLabel.AutoSize = True
        Me.BlankLinesBetweenStaffsLabel.Location = New System.Drawing.Point(23, 85)
        Me.BlankLinesBetweenStaffsLabel.Name = "BlankLinesBetweenStaffsLabel"
        Me.BlankLinesBetweenStaffsLabel.Size = New System.Drawing.Size(137, 13)
        Me.BlankLinesBetweenStaffsLabel.TabIndex = 3
        Me.BlankLinesBetweenStaffsLabel.Text = "Blank Lines Between Staffs"
        '
        'BlankLinesAtTopTextBox
        '
        Me.BlankLinesAtTopTextBox.Location = New System.Drawing.Point(183, 44)
        Me.BlankLinesAtTopTextBox.Name = "BlankLinesAtTopTextBox"
        Me.BlankLinesAtTopTextBox.Size = New System.Drawing.Size(57, 20)
        Me.BlankLinesAtTopTextBox.TabIndex = 4
        '
        'BlankLinesBetweenStaffsTextBox
        '
        Me.BlankLinesBetweenStaffsTextBox.Location = New System.Drawing.Point(183, 82)
        Me.BlankLinesBetweenStaffsTextBox.Name = "BlankLinesBetweenStaffsTextBox"
        Me.BlankLinesBetweenStaffsTextBox.Size = New System.Drawing.Size(57, 20)
        Me.BlankLinesBetweenStaffsTextBox.TabIndex = 5
        '
        'CustomSpacing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 207)
        Me.ControlBox = False
        Me.Controls.Add(Me.BlankLinesBetweenStaffsTextBox)
        Me.Controls.Add(Me.BlankLinesAtTopTextBox)
        Me.Controls.Add(Me.BlankLinesBetweenStaffsLabel)
        Me.Controls.Add(Me.BlankLinedsAtTopLabel)
        Me.Controls.Add(Me.CustomSpacingCancelButton)
        Me.Controls.Add(Me.CustomSpacingOkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomSpacing"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Custom Spacing"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CustomSpacingOkButton As System.Windows.Forms.Button
    Friend WithEvents CustomSpacingCancelButton As System.Windows.Forms.Button
    Friend WithEvents BlankLinedsAtTopLabel As System.Windows.Forms.Label
    Friend WithEvents BlankLinesBetweenStaffsLabel As System.Windows.Forms.Label
    Friend WithEvents BlankLinesAtTopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BlankLinesBetweenStaffsTextBox As System.Windows.Forms.TextBox
End Class
