<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog21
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog21))
        Me.Dialog10ButtonOk = New System.Windows.Forms.Button()
        Me.Dialog21Label2 = New System.Windows.Forms.Label()
        Me.Dialog21Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Dialog10ButtonOk
        '
        Me.Dialog10ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.Dialog10ButtonOk, "Dialog10ButtonOk")
        Me.Dialog10ButtonOk.Name = "Dialog10ButtonOk"
        Me.Dialog10ButtonOk.UseVisualStyleBackColor = True
        '
        'Dialog21Label2
        '
        resources.ApplyResources(Me.Dialog21Label2, "Dialog21Label2")
        Me.Dialog21Label2.Name = "Dialog21Label2"
        '
        'Dialog21Label1
        '
        resources.ApplyResources(Me.Dialog21Label1, "Dialog21Label1")
        Me.Dialog21Label1.Name = "Dialog21Label1"
        '
        'Dialog21
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.Dialog10ButtonOk)
        Me.Controls.Add(Me.Dialog21Label2)
        Me.Controls.Add(Me.Dialog21Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog21"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Dialog10ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Dialog21Label2 As System.Windows.Forms.Label
    Friend WithEvents Dialog21Label1 As System.Windows.Forms.Label
End Class
