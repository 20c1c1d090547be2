Namespace My
    ' The start: the restore window, whose Load asks for the password and the backup and runs the restore.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            ThreadErrors.Watch()
            Me.MainForm = Global._selneDex.FrmRestoreProgress
        End Sub
    End Class
End Namespace
