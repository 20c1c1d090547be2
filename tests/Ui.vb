Imports System.Reflection
Imports System.Threading

''' <summary>
''' Test helper: runs test code on one UI thread (the program's forms live there), answers the
''' program's message boxes and error dialogs (recording their texts) and drives the dialogs it opens.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Failures As New List(Of String)
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly Seen As New HashSet(Of Form)
    Private Invoker As Control

    ''' <summary>Runs the action on the UI thread and waits for it, modal dialogs included.</summary>
    Public Sub Run(action As Action)
        If Invoker Is Nothing Then Start()
        Dim failure As Exception = Nothing
        Invoker.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 action()
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                         End Sub))
        If failure IsNot Nothing Then Throw New Exception("on the UI thread: " & failure.Message, failure)
        If Failures.Count > 0 Then Throw New Exception("in a dialog: " & String.Join(vbLf, Failures))
    End Sub

    ''' <summary>Clears what earlier tests left: messages, answers and dialog handlers.</summary>
    Public Sub Reset()
        Messages.Clear() : Answers.Clear() : Handlers.Clear() : Failures.Clear()
    End Sub

    ''' <summary>Once a form of that name opens, the handler gets it (on the UI thread).</summary>
    Public Sub OnForm(name As String, handler As Action(Of Form))
        Handlers.Add(New KeyValuePair(Of String, Action(Of Form))(name, handler))
    End Sub

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Invoker = New Control()
                                Invoker.CreateControl()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf Poll
                                timer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        ' The tests' AppDomain unloads after the run: the UI thread leaves its loop first (aborting it there can hang).
        ' Asked again while it runs on: a dialog's own loop can take the quit that was posted for the thread's loop.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             For i = 1 To 5
                                                                 If Not t.IsAlive Then Exit For
                                                                 Invoker.BeginInvoke(New MethodInvoker(AddressOf Leave))
                                                                 t.Join(2000)
                                                             Next
                                                         End Sub
    End Sub

    ''' <summary>
    ''' Leaves the UI thread's loop: ExitThread closes the forms and posts the quit. Where a form fails to close (Mono's
    ''' Form.Dispose can throw), the quit is posted here, or the unload would wait for the thread for ever.
    ''' </summary>
    Private Sub Leave()
        Try
            Application.ExitThread()
        Catch ex As Exception
            GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostQuitMessage", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {0})
        End Try
    End Sub

    Private Sub Poll(sender As Object, e As EventArgs)
        Seen.RemoveWhere(Function(x) Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Seen.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" OrElse TypeOf f Is ThreadExceptionDialog Then
                Seen.Add(f)
                Dim text = TryCast(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), String)
                ' The error dialog: its exception's message; Continue (Mono's Ignore) unless answered otherwise.
                If TypeOf f Is ThreadExceptionDialog Then text = CType(f.GetType().GetField("e", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Exception).Message
                Messages.Add(text)
                Dim wanted = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim pick = buttons.FirstOrDefault(Function(b) wanted IsNot Nothing AndAlso b.Text.Replace("&", "") = wanted)
                If pick Is Nothing Then pick = buttons.FirstOrDefault(Function(b) {"OK", "Ignore"}.Contains(b.Text.Replace("&", "")))
                If pick Is Nothing Then pick = buttons.FirstOrDefault()
                pick.PerformClick()
            Else
                For Each h In Handlers.ToList()
                    If h.Key = f.Name Then
                        Seen.Add(f)
                        Handlers.Remove(h)
                        ' Posted, so a dialog that the handler opens doesn't block this timer.
                        ' A failing handler closes its form, so the test fails instead of hanging.
                        f.BeginInvoke(New MethodInvoker(Sub()
                                                            Try
                                                                h.Value.Invoke(f)
                                                                ' Closed by the handler: the same default instance may be shown again.
                                                                If Not f.Visible Then Seen.Remove(f)
                                                            Catch ex As Exception
                                                                Failures.Add(f.Name & ": " & ex.ToString())
                                                                f.Close()
                                                            End Try
                                                        End Sub))
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the action (on the UI thread) as the message loop runs a user's click: an exception that it leaves goes to
    ''' Application.OnThreadException, as Mono's NativeWindow.WndProc hands it on, not to the test.
    ''' </summary>
    Public Sub AsUser(action As Action)
        Try
            action()
        Catch ex As Exception
            GetType(Application).GetMethod("OnThreadException", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {ex})
        End Try
    End Sub

    ''' <summary>Raises a control's event as a user's action would (e.g. "OnClick").</summary>
    Public Sub Raise(c As Control, method As String)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs xdotool with these arguments (at most 30 s) and gives what it printed.</summary>
    Public Function X(args As String) As String
        Dim tool = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim out = tool.StandardOutput.ReadToEnd().Trim()
        tool.WaitForExit()
        Return out
    End Function

    ''' <summary>A visible window of that name (its xdotool id) that was not among those before; waits for it.</summary>
    Public Function NewWindow(name As String, before As String, Optional tries As Integer = 60) As String
        For i = 1 To tries
            Dim id = X("search --onlyvisible --name ""^" & name & "$""").Split(ChrW(10)).FirstOrDefault(Function(w) w <> "" AndAlso Not before.Split(ChrW(10)).Contains(w))
            If id IsNot Nothing Then Return id
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>The named control on the form, wherever it sits.</summary>
    Public Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function
End Module
