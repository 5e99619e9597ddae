Namespace My
    Partial Friend Class MyApplication
        ' Form1 (道路速测) is the main window; the program ends when it closes.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.道路速测.Form1
        End Sub
    End Class
End Namespace
