''' <summary>
''' An exception that an event handler leaves: .NET's Windows Forms shows its error dialog (ThreadExceptionDialog),
''' goes on after Continue (Mono's Ignore) and ends the program after Quit (Abort). Mono does so only when
''' SystemInformation.UserInteractive, which is False on Linux, and otherwise ends Application.Run with all windows.
''' Watched from the start of each program (also compiled into 001_4CLOCK and 003_selneDex), this does what .NET does.
''' </summary>
Friend Class ThreadErrors
    Shared Sub Watch()
        RemoveHandler Application.ThreadException, AddressOf Show
        AddHandler Application.ThreadException, AddressOf Show
    End Sub

    Private Shared Sub Show(sender As Object, e As Threading.ThreadExceptionEventArgs)
        ' A form disposed inside its own ShowDialog (ObjectDisposedException) leaves behind the quit message of its
        ' modal loop under Mono, which the dialog's loop would take and return at once: it is taken here first.
        Application.DoEvents()
        If New ThreadExceptionDialog(e.Exception).ShowDialog() = DialogResult.Abort Then Environment.Exit(0)
    End Sub
End Class
