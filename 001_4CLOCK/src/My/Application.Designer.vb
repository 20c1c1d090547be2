Namespace My
    ' The start: the clock database's connection (DSN cyretia), then the manager console.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            OpenConnection()
            ThreadErrors.Watch()
            Me.MainForm = Global._4CLOCK.frmLogin1
        End Sub
    End Class
End Namespace
