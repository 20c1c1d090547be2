Imports System.Reflection

''' <summary>
''' Under Mono, the forms that ShowDialog disables are enabled again only when the dialog raises FormClosed; many
''' of this program's dialogs end with Me.Dispose() inside their own ShowDialog, which raises none, so their owner
''' stayed disabled. When such a dialog is disposed, this enables again the forms that its ShowDialog disabled, as
''' .NET does. Dialogs are watched from the first message of their ShowDialog, before any click
''' reaches them. It finds nothing to do on .NET.
''' </summary>
Friend Class DialogOwners
    Implements IMessageFilter

    Private Shared ReadOnly ModalDialogs As FieldInfo = GetType(Form).GetField("modal_dialogs", BindingFlags.NonPublic Or BindingFlags.Static)
    Private Shared ReadOnly DisabledByShowDialog As FieldInfo = GetType(Form).GetField("disabled_by_showdialog", BindingFlags.NonPublic Or BindingFlags.Instance)
    Private Shared ReadOnly Filter As New DialogOwners
    Private Shared ReadOnly Watched As New HashSet(Of Form)

    Shared Sub Watch()
        If ModalDialogs Is Nothing OrElse DisabledByShowDialog Is Nothing Then Return
        Application.RemoveMessageFilter(Filter)
        Application.AddMessageFilter(Filter)
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        For Each dialog In CType(ModalDialogs.GetValue(Nothing), ArrayList).Cast(Of Form).ToList()
            If dialog.IsDisposed Then
                HandBack(dialog, EventArgs.Empty)
            ElseIf Watched.Add(dialog) Then
                AddHandler dialog.Disposed, AddressOf HandBack
            End If
        Next
        Return False
    End Function

    Private Shared Sub HandBack(sender As Object, e As EventArgs)
        Dim dialogs = CType(ModalDialogs.GetValue(Nothing), ArrayList)
        Watched.Remove(sender)
        If Not dialogs.Contains(sender) Then Return ' closed, so Mono handed them back
        dialogs.Remove(sender)
        Dim owners = CType(DisabledByShowDialog.GetValue(sender), ArrayList)
        For Each owner As Form In owners
            owner.Enabled = True
        Next
        owners.Clear()
    End Sub
End Class
