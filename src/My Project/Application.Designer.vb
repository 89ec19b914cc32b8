Namespace My

    Partial Friend Class MyApplication

        ' The main window is Form1, or Form2 when the program is started with the argument Form2.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Count > 0 AndAlso Me.CommandLineArgs(0) = "Form2" Then
                Me.MainForm = Global.WindowsApplication1.Form2
            Else
                Me.MainForm = Global.WindowsApplication1.Form1
            End If
        End Sub

    End Class

End Namespace
