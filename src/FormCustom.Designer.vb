<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCustom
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
        Me.CustomButtonOk = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.CustomRadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CustomRadioButton2 = New System.Windows.Forms.RadioButton()
        Me.CustomRadioButton3 = New System.Windows.Forms.RadioButton()
        Me.CustomRadioButton4 = New System.Windows.Forms.RadioButton()
        Me.CustomLabel1 = New System.Windows.Forms.Label()
        Me.CustomTextBoxExample = New System.Windows.Forms.TextBox()
        Me.CustomButtonCancel = New System.Windows.Forms.Button()
        Me.CustomTextBoxNaturalSharpFlatExample = New System.Windows.Forms.TextBox()
        Me.TextBox1SharpFlat = New System.Windows.Forms.TextBox()
        Me.TextBox2SharpFlat = New System.Windows.Forms.TextBox()
        Me.TextBox3SharpFlat = New System.Windows.Forms.TextBox()
        Me.TextBox4SharpFlat = New System.Windows.Forms.TextBox()
        Me.BtnSharp = New System.Windows.Forms.Button()
        Me.BtnFlat = New System.Windows.Forms.Button()
        Me.LblSharp = New System.Windows.Forms.Label()
        Me.LblFlat = New System.Windows.Forms.Label()
        Me.LblSpace = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.BtnNatural = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CustomButtonOk
        '
        Me.CustomButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CustomButtonOk.Location = New System.Drawing.Point(163, 481)
        Me.CustomButtonOk.Name = "CustomButtonOk"
        Me.CustomButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.CustomButtonOk.TabIndex = 0
        Me.CustomButtonOk.Text = "Okay"
        Me.CustomButtonOk.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 94)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(260, 20)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(12, 178)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(260, 20)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(12, 265)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(260, 20)
        Me.TextBox3.TabIndex = 3
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(12, 351)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(260, 20)
        Me.TextBox4.TabIndex = 4
        '
        'CustomRadioButton1
        '
        Me.CustomRadioButton1.AutoSize = True
        Me.CustomRadioButton1.Location = New System.Drawing.Point(13, 45)
        Me.CustomRadioButton1.Name = "CustomRadioButton1"
        Me.CustomRadioButton1.Size = New System.Drawing.Size(69, 17)
        Me.CustomRadioButton1.TabIndex = 5
        Me.CustomRadioButton1.TabStop = True
        Me.CustomRadioButton1.Text = "Custom 1"
        Me.CustomRadioButton1.UseVisualStyleBackColor = True
        '
        'CustomRadioButton2
        '
        Me.CustomRadioButton2.AutoSize = True
        Me.CustomRadioButton2.Location = New System.Drawing.Point(12, 129)
        Me.CustomRadioButton2.Name = "CustomRadioButton2"
        Me.CustomRadioButton2.Size = New System.Drawing.Size(69, 17)
        Me.CustomRadioButton2.TabIndex = 6
        Me.CustomRadioButton2.TabStop = True
        Me.CustomRadioButton2.Text = "Custom 2"
        Me.CustomRadioButton2.UseVisualStyleBackColor = True
        '
        'CustomRadioButton3
        '
        Me.CustomRadioButton3.AutoSize = True
        Me.CustomRadioButton3.Location = New System.Drawing.Point(12, 216)
        Me.CustomRadioButton3.Name = "CustomRadioButton3"
        Me.CustomRadioButton3.Size = New System.Drawing.Size(69, 17)
        Me.CustomRadioButton3.TabIndex = 7
        Me.CustomRadioButton3.TabStop = True
        Me.CustomRadioButton3.Text = "Custom 3"
        Me.CustomRadioButton3.UseVisualStyleBackColor = True
        '
        'CustomRadioButton4
        '
        Me.CustomRadioButton4.AutoSize = True
        Me.CustomRadioButton4.Location = New System.Drawing.Point(12, 302)
        Me.CustomRadioButton4.Name = "CustomRadioButton4"
        Me.CustomRadioButton4.Size = New System.Drawing.Size(69, 17)
        Me.CustomRadioButton4.TabIndex = 8
        Me.CustomRadioButton4.TabStop = True
        Me.CustomRadioButton4.Text = "Custom 4"
        Me.CustomRadioButton4.UseVisualStyleBackColor = True
        '
        'CustomLabel1
        '
        Me.CustomLabel1.AutoSize = True
        Me.CustomLabel1.Location = New System.Drawing.Point(11, 390)
        Me.CustomLabel1.Name = "CustomLabel1"
        Me.CustomLabel1.Size = New System.Drawing.Size(47, 13)
        Me.CustomLabel1.TabIndex = 9
        Me.CustomLabel1.Text = "Example"
        '
        'CustomTextBoxExample
        '
        Me.CustomTextBoxExample.Enabled = False
        Me.CustomTextBoxExample.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomTextBoxExample.Location = New System.Drawing.Point(12, 439)
        Me.CustomTextBoxExample.Name = "CustomTextBoxExample"
        Me.CustomTextBoxExample.Size = New System.Drawing.Size(260, 20)
        Me.CustomTextBoxExample.TabIndex = 10
        Me.CustomTextBoxExample.Text = "eBGDAE"
        '
        'CustomButtonCancel
        '
        Me.CustomButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CustomButtonCancel.Location = New System.Drawing.Point(40, 481)
        Me.CustomButtonCancel.Name = "CustomButtonCancel"
        Me.CustomButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.CustomButtonCancel.TabIndex = 11
        Me.CustomButtonCancel.Text = "Cancel"
        Me.CustomButtonCancel.UseVisualStyleBackColor = True
        '
        'CustomTextBoxNaturalSharpFlatExample
        '
        Me.CustomTextBoxNaturalSharpFlatExample.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomTextBoxNaturalSharpFlatExample.Location = New System.Drawing.Point(11, 413)
        Me.CustomTextBoxNaturalSharpFlatExample.Name = "CustomTextBoxNaturalSharpFlatExample"
        Me.CustomTextBoxNaturalSharpFlatExample.ReadOnly = True
        Me.CustomTextBoxNaturalSharpFlatExample.Size = New System.Drawing.Size(260, 20)
        Me.CustomTextBoxNaturalSharpFlatExample.TabIndex = 12
        Me.CustomTextBoxNaturalSharpFlatExample.Text = "  # b"
        '
        'TextBox1SharpFlat
        '
        Me.TextBox1SharpFlat.Enabled = False
        Me.TextBox1SharpFlat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1SharpFlat.Location = New System.Drawing.Point(13, 68)
        Me.TextBox1SharpFlat.Name = "TextBox1SharpFlat"
        Me.TextBox1SharpFlat.Size = New System.Drawing.Size(260, 20)
        Me.TextBox1SharpFlat.TabIndex = 13
        '
        'TextBox2SharpFlat
        '
        Me.TextBox2SharpFlat.Enabled = False
        Me.TextBox2SharpFlat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2SharpFlat.Location = New System.Drawing.Point(12, 152)
        Me.TextBox2SharpFlat.Name = "TextBox2SharpFlat"
        Me.TextBox2SharpFlat.Size = New System.Drawing.Size(261, 20)
        Me.TextBox2SharpFlat.TabIndex = 14
        '
        'TextBox3SharpFlat
        '
        Me.TextBox3SharpFlat.Enabled = False
        Me.TextBox3SharpFlat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3SharpFlat.Location = New System.Drawing.Point(12, 239)
        Me.TextBox3SharpFlat.Name = "TextBox3SharpFlat"
        Me.TextBox3SharpFlat.Size = New System.Drawing.Size(261, 20)
        Me.TextBox3SharpFlat.TabIndex = 15
        '
        'TextBox4SharpFlat
        '
        Me.TextBox4SharpFlat.Enabled = False
        Me.TextBox4SharpFlat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4SharpFlat.Location = New System.Drawing.Point(12, 325)
        Me.TextBox4SharpFlat.Name = "TextBox4SharpFlat"
        Me.TextBox4SharpFlat.Size = New System.Drawing.Size(259, 20)
        Me.TextBox4SharpFlat.TabIndex = 16
        '
        'BtnSharp
        '
        Me.BtnSharp.Location = New System.Drawing.Point(86, 12)
        Me.BtnSharp.Name = "BtnSharp"
        Me.BtnSharp.Size = New System.Drawing.Size(58, 23)
        Me.BtnSharp.TabIndex = 17
        Me.BtnSharp.Text = "Sharp"
        Me.BtnSharp.UseVisualStyleBackColor = True
        '
        'BtnFlat
        '
        Me.BtnFlat.Location = New System.Drawing.Point(214, 12)
        Me.BtnFlat.Name = "BtnFlat"
        Me.BtnFlat.Size = New System.Drawing.Size(58, 23)
        Me.BtnFlat.TabIndex = 18
        Me.BtnFlat.Text = "Flat"
        Me.BtnFlat.UseVisualStyleBackColor = True
        '
        'LblSharp
        '
        Me.LblSharp.AutoSize = True
        Me.LblSharp.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSharp.Location = New System.Drawing.Point(102, 123)
        Me.LblSharp.Name = "LblSharp"
        Me.LblSharp.Size = New System.Drawing.Size(13, 13)
        Me.LblSharp.TabIndex = 19
        Me.LblSharp.Text = "#"
        Me.LblSharp.Visible = False
        '
        'LblFlat
        '
        Me.LblFlat.AutoSize = True
        Me.LblFlat.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFlat.Location = New System.Drawing.Point(160, 122)
        Me.LblFlat.Name = "LblFlat"
        Me.LblFlat.Size = New System.Drawing.Size(13, 13)
        Me.LblFlat.TabIndex = 20
        Me.LblFlat.Text = "b"
        Me.LblFlat.Visible = False
        '
        'LblSpace
        '
        Me.LblSpace.AutoSize = True
        Me.LblSpace.Location = New System.Drawing.Point(198, 126)
        Me.LblSpace.Name = "LblSpace"
        Me.LblSpace.Size = New System.Drawing.Size(10, 13)
        Me.LblSpace.TabIndex = 21
        Me.LblSpace.Tag = ""
        Me.LblSpace.Text = " "
        Me.LblSpace.Visible = False
        '
        'BtnClear
        '
        Me.BtnClear.Location = New System.Drawing.Point(12, 12)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(58, 23)
        Me.BtnClear.TabIndex = 22
        Me.BtnClear.Text = "Clear"
        Me.BtnClear.UseVisualStyleBackColor = True
        '
        'BtnNatural
        '
        Me.BtnNatural.Location = New System.Drawing.Point(150, 12)
        Me.BtnNatural.Name = "BtnNatural"
        Me.BtnNatural.Size = New System.Drawing.Size(58, 23)
        Me.BtnNatural.TabIndex = 23
        Me.BtnNatural.Text = "Natural"
        Me.BtnNatural.UseVisualStyleBackColor = True
        '
        'FormCustom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnNatural)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.LblSpace)
        Me.Controls.Add(Me.LblFlat)
        Me.Controls.Add(Me.LblSharp)
        Me.Controls.Add(Me.BtnFlat)
        Me.Controls.Add(Me.BtnSharp)
        Me.Controls.Add(Me.TextBox4SharpFlat)
        Me.Controls.Add(Me.TextBox3SharpFlat)
        Me.Controls.Add(Me.TextBox2SharpFlat)
        Me.Controls.Add(Me.TextBox1SharpFlat)
        Me.Controls.Add(Me.CustomTextBoxNaturalSharpFlatExample)
        Me.Controls.Add(Me.CustomButtonCancel)
        Me.Controls.Add(Me.CustomTextBoxExample)
        Me.Controls.Add(Me.CustomLabel1)
        Me.Controls.Add(Me.CustomRadioButton4)
        Me.Controls.Add(Me.CustomRadioButton3)
        Me.Controls.Add(Me.CustomRadioButton2)
        Me.Controls.Add(Me.CustomRadioButton1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CustomButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FormCustom"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Tunings and Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CustomButtonOk As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CustomRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CustomRadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CustomRadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents CustomRadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents CustomLabel1 As System.Windows.Forms.Label
    Friend WithEvents CustomTextBoxExample As System.Windows.Forms.TextBox
    Friend WithEvents CustomButtonCancel As System.Windows.Forms.Button
    Friend WithEvents CustomTextBoxNaturalSharpFlatExample As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1SharpFlat As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2SharpFlat As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3SharpFlat As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4SharpFlat As System.Windows.Forms.TextBox
    Friend WithEvents BtnSharp As System.Windows.Forms.Button
    Friend WithEvents BtnFlat As System.Windows.Forms.Button
    Friend WithEvents LblSharp As System.Windows.Forms.Label
    Friend WithEvents LblFlat As System.Windows.Forms.Label
    Friend WithEvents LblSpace As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents BtnNatural As System.Windows.Forms.Button
End Class
