Namespace My
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.GSE.frmMain
            ' The first command-line argument is a save folder to open at start.
            If CommandLineArgs.Count > 0 Then Global.GSE.frmMain.StartFolder = CommandLineArgs(0)
        End Sub
    End Class
End Namespace
