Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The compiler's Sub Main runs the application, which opens FormMain as its main form.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Tab_Writer_5.FormMain
        End Sub

    End Class

End Namespace
